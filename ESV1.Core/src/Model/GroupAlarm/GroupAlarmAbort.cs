/*
 * Abort details of an event, as read from JSON with System.Text.Json, each property bound to its
 * camelCase key; IDs are 64-bit and Time stays an unparsed string.
 */
using ESV1.Core.Model.Response.GroupAlarm;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmAbort
{
	[JsonPropertyName("creatorID")]
	public long CreatorID { get; set; }

	[JsonPropertyName("creatorName")]
	public string CreatorName { get; set; }

	[JsonPropertyName("creatorType")]
	public string CreatorType { get; set; }

	[JsonPropertyName("eventID")]
	public long EventID { get; set; }

	[JsonPropertyName("message")]
	public string Message { get; set; }

	[JsonPropertyName("organizationID")]
	public long OrganizationID { get; set; }

	[JsonPropertyName("time")]
	public string Time { get; set; }
}
