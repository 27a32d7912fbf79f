/*
 * Envelope of the Divera alarm list response: a success flag, the ucr value and a data block. The
 * data block keys alarms by string in Items and, per its descriptions, gives their ascending order
 * as integers in Sorting, so Sorting [12, 15] is read as Items["12"] then Items["15"].
 */
namespace ESV1.Core.Model.Divera
{
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Text.Json.Serialization;

    public class DiveraGetAlarmResponse
    {
        /// <summary>
        /// Category and Description only feed component model tools such as property grids; they do
        /// not change the JSON.
        /// </summary>
        [JsonPropertyName("success")]
        [Category("GetAlarmsResponse")]
        [Description("Rückgabewert ob die Abfrage erfolgreich war")]
        public bool Success { get; set; }
        
        [JsonPropertyName("data")]
        [Category("GetAlarmsResponse")]
        public DiveraGetAlarmResponseData Data { get; set; }
        
        [JsonPropertyName("ucr")]
        [Category("GetAlarmsResponse")]
        [Description("ID der UserClusterRelation im aktuellen Request")]
        public int UCR { get; set; }
    }
    
 
    

    public class DiveraGetAlarmResponseData
    {
        [JsonPropertyName("items")]
        [Category("GetAlarmsResponseData")]
        [Description("Liste der einzelnen Alarmierungen nach ID")]
        public Dictionary<string, DiveraAlarmGet> Items { get; set; }
        
        [JsonPropertyName("sorting")]
        [Category("GetAlarmsResponseData")]
        [Description("Reihenfolge der Alarmierungen, aufsteigend")]
        public List<int> Sorting { get; set; }

    }
    

}
