/*
 * An event as read from JSON and nested in GroupAlarmAlarm; its dates stay strings. Abort starts
 * as an empty GroupAlarmAbort, so it stays non-null unless the JSON explicitly sets it to null.
 */
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmEvent
{
	[JsonPropertyName("abort")]
	public GroupAlarmAbort Abort { get; set; } = new GroupAlarmAbort();

	[JsonPropertyName("archived")]
	public bool Archived { get; set; }

	[JsonPropertyName("endDate")]
	public string EndDate { get; set; }

	[JsonPropertyName("externalID")]
	public string ExternalID { get; set; }

	[JsonPropertyName("id")]
	public long Id { get; set; }

	[JsonPropertyName("name")]
	public string Name { get; set; }

	[JsonPropertyName("organizationID")]
	public long OrganizationID { get; set; }

	[JsonPropertyName("scheduledEndtime")]
	public string ScheduledEndtime { get; set; }

	[JsonPropertyName("startDate")]
	public string StartDate { get; set; }
}
