/*
 * One requested resource: a label ID and its amount, both 32-bit.
 */
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmLabel
{
	[JsonPropertyName("amount")]
	public int Amount { get; set; }

	[JsonPropertyName("labelID")]
	public int LabelID { get; set; }
}
