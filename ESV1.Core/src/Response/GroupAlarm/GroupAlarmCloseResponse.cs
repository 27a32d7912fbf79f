using System.Text.Json.Serialization;

namespace ESV1.Core.Response.GroupAlarm;

/// <summary>
/// Reply to closing an alarm; only the message text is kept.
/// </summary>
public class GroupAlarmCloseResponse
{
	/// <summary>
	/// Erfolgsmeldung über den Versand
	/// </summary>
	[JsonPropertyName("message")]
	public string message { get; set; }
}
