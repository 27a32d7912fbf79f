/*
 * One feedback entry of an alarm, bound by camelCase JSON keys. Two properties keep lowercase C#
 * names, so code must use state and userID. IDs, distance and duration are 64-bit integers.
 */
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmFeedback
{
	[JsonPropertyName("alarmID")]
	public long AlarmID { get; set; }

	[JsonPropertyName("feedback")]
	public bool Feedback { get; set; }

	[JsonPropertyName("labelID")]
	public long LabelID { get; set; }

	[JsonPropertyName("responseTime")]
	public string ResponseTime { get; set; }

	[JsonPropertyName("state")]
	public string state { get; set; }

	[JsonPropertyName("unitID")]
	public long UnitID { get; set; }
	[JsonPropertyName("userDistance")]
	public long UserDistance { get; set; }

	[JsonPropertyName("userDuration")]
	public long UserDuration { get; set; }

	[JsonPropertyName("userID")]
	public long userID { get; set; }
}
