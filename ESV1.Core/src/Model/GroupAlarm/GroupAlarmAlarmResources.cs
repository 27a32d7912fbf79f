/*
 * Alarm resources as a list of label IDs, each paired with an amount.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmAlarmResources
{
	[JsonPropertyName("labels")]
	public List<GroupAlarmLabel> Labels { get; set; }
}
