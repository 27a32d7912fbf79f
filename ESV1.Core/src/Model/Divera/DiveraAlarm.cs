/*
 * Request body for creating an alarm with Divera, serialized by System.Text.Json under the
 * snake_case names given in the attributes. Priority, notification type and push sending start
 * with defaults, so a caller sets only what differs. Group and Vehicle hold strings, which
 * DiveraAlarmInput pairs with DiveraInstructions whose default mappings are "ric" and "name".
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.Divera
{
    public class DiveraAlarm
    {
        [JsonPropertyName("foreign_id")]
        public string ForeignID { get; set; }
        
        [JsonPropertyName("title")]
        public string Title { get; set; }
        
        [JsonPropertyName("text")]
        public string Text { get; set; }
    
        [JsonPropertyName("address")]
        public string Address { get; set; }

        /// <summary>
        /// Unset coordinates are sent as 0, not omitted.
        /// </summary>
        [JsonPropertyName("lat")]
        public double Latitude { get; set; }
        
        [JsonPropertyName("lng")]        
        public double Longitude { get; set; }
        
        [JsonPropertyName("report")]
        public string Report { get; set; }
        
        [JsonPropertyName("group")]
        public List<string> Group { get; set; }
        
        [JsonPropertyName("vehicle")]        
        public List<string> Vehicle { get; set; }
        
        [JsonPropertyName("priority")]
        public bool Priority { get; set; } = true;
        
        [JsonPropertyName("notification_type")]
        public int NatificationType { get; set; } = 3;
        
        [JsonPropertyName("send_push")]
        public bool PushNotification { get; set; } = true;

    }
}
