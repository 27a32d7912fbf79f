/*
 * Shares of negative, positive and unknown feedback for an alarm, held as doubles.
 */
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmFeedbackPercentage
{
	[JsonPropertyName("negative")]
	public double Negative { get; set; }

	[JsonPropertyName("positve")]
	public double Positive { get; set; }

	[JsonPropertyName("unknown")]
	public double Unknown { get; set; }
}
