/*
 * Wraps an alarm with its mapping instructions; both start populated, so a new instance serializes
 * completely.
 */
namespace ESV1.Core.Model.Divera;

using System.Text.Json.Serialization;

public class DiveraAlarmInput
{
    
    [JsonPropertyName("Alarm")]
    public DiveraAlarm Alarm { get; set; } = new ();

    
    [JsonPropertyName("instructions")]
    public DiveraInstructions Instructions { get; set; } = new();
}
