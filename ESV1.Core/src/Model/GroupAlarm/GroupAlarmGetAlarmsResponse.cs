/*
 * One response page: the returned alarms and a 64-bit total count.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmGetAlarmsResponse
{
	[JsonPropertyName("alarms")]
	public List<GroupAlarmAlarm> Alarms { get; set; }

	[JsonPropertyName("totalAlarms")]
	public long TotalAlarms { get; set; }
}
