/*
 * Shape of one alarm as read back from Divera, deserialized into DiveraGetAlarmResponseData.Items.
 * Unlike DiveraAlarm it carries the id, date and closed flag, and lists groups and vehicles as
 * integers rather than strings.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.Divera;

public class DiveraAlarmGet
{
    [JsonPropertyName("id")]
    public int Id { get; set; }

    [JsonPropertyName("date")]
    public int Date { get; set; }

    [JsonPropertyName("closed")]
    public bool Closed { get; set; }

    
    [JsonPropertyName("foreign_id")]
    public string ForeignID { get; set; }
    
    [JsonPropertyName("title")]
    public string Title { get; set; }
    
    [JsonPropertyName("text")]
    public string Text { get; set; }

    [JsonPropertyName("address")]
    public string Address { get; set; }

    [JsonPropertyName("lat")]
    public double Latitude { get; set; }
    
    [JsonPropertyName("lng")]        
    public double Longitude { get; set; }
    
    [JsonPropertyName("report")]
    public string Report { get; set; }
    
    [JsonPropertyName("group")]
    public List<int> Group { get; set; }
    
    [JsonPropertyName("vehicle")]        
    public List<int> Vehicle { get; set; }
    
    /// <summary>
    /// When the JSON omits priority, notification_type or send_push, System.Text.Json leaves these
    /// initializer values in place instead of false or 0.
    /// </summary>
    [JsonPropertyName("priority")]
    public bool Priority { get; set; } = true;
    
    [JsonPropertyName("notification_type")]
    public int NatificationType { get; set; } = 3;
    
    [JsonPropertyName("send_push")]
    public bool PushNotification { get; set; } = true;
    
}
