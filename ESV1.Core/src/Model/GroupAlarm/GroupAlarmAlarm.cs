/*
 * One alarm as read from JSON with System.Text.Json; GroupAlarmGetAlarmsResponse holds a list of
 * them. It nests the event, labelled resources, feedback entries and feedback shares, and it keeps
 * its dates as strings for callers to parse.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

public class GroupAlarmAlarm
{
	/// <summary>
	/// Uses the response resource type, whose labels hold a nested label element rather than a
	/// plain label ID.
	/// </summary>
	[JsonPropertyName("alarmResources")]
	public GroupAlarmResponseAlarmResources AlarmResources { get; set; }

	[JsonPropertyName("creatorID")]
	public long CreatorID { get; set; }

	[JsonPropertyName("creatorName")]
	public string CreatorName { get; set; }

	[JsonPropertyName("creatorType")]
	public string CreatorType { get; set; }


	[JsonPropertyName("endDate")]
	public string EndDate { get; set; }


	/// <summary>
	/// Resolves to this namespace's GroupAlarmEvent, whose dates are strings, not to the response
	/// event with DateTime.
	/// </summary>
	[JsonPropertyName("event")]
	public GroupAlarmEvent Event { get; set; }


	[JsonPropertyName("feedback")]
	public List<GroupAlarmFeedback> Feedback { get; set; }


	[JsonPropertyName("feedbackPercentage")]
	public GroupAlarmFeedbackPercentage FeedbackPercentage { get; set; }

	[JsonPropertyName("id")]
	public long Id { get; set; }

	[JsonPropertyName("message")]
	public string Message { get; set; }

	[JsonPropertyName("mode")]
	public string Mode { get; set; }


	[JsonPropertyName("optionalContent")]
	public GroupAlarmOptionalContent OptionalContent { get; set; }

	[JsonPropertyName("organizationID")]
	public long OrganizationID { get; set; }

	[JsonPropertyName("startDate")]
	public string StartDate { get; set; }

	[JsonPropertyName("success")]
	public bool Success { get; set; }

}
