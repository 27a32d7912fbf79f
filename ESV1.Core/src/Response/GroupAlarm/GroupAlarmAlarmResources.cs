/*
 * Resources of a returned alarm as GroupAlarmLabel entries, each with an amount, substitute data
 * and a nested label.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Response.GroupAlarm;

public class GroupAlarmAlarmResources
{
	/// <summary>
	/// Ressourcen
	/// </summary>
	[JsonPropertyName("labels")]
	public List<GroupAlarmLabel> Labels { get; set; }
}
