/*
 * Resources of a returned alarm, each label carrying a nested label element.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;
public class GroupAlarmResponseAlarmResources
{
	[JsonPropertyName("labels")]
	public List<GroupAlarmResponseLabel> Labels { get; set; }
}
