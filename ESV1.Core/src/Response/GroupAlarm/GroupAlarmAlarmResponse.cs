using ESV1.Core.Model.Response.GroupAlarm;
using System;
using System.Text.Json.Serialization;

namespace ESV1.Core.Response.GroupAlarm;
/// <summary>
/// Reply to a GroupAlarm alarm request. The property names follow the camelCase JSON keys.
/// </summary>
public class GroupAlarmAlarmResponse
{
	/// <summary>
	/// Alarm-ID
	/// </summary>
	[JsonPropertyName("id")]
	public int Id { get; set; }
	
	/// <summary>
	/// Beschreibung
	/// </summary>
	[JsonPropertyName("message")]
	public string Message { get; set; }
	
	/// <summary>
	/// Modus
	/// </summary>
	[JsonPropertyName("mode")]
	public string Mode { get; set; }

	/// <summary>
	/// Zusatzinhalt
	/// </summary>
	[JsonPropertyName("optionalContent")]
	public GroupAlarmOptionalContent OptionalContent { get; set; }

	/// <summary>
	/// Einsatzorganisaiton
	/// </summary>
	[JsonPropertyName("organizationID")]
	public int OrganizationID { get; set; }
	

	/// <summary>
	/// Alarmierungsdatum
	/// </summary>
	[JsonPropertyName("startDate")]
	public DateTime StartDate { get; set; }

	/// <summary>
	/// Alarmierungsstaerke
	/// </summary>
	[JsonPropertyName("strength")]
	public object AlarmStrength { get; set; }

	/// <summary>
	/// Erfolgsmeldung
	/// </summary>
	[JsonPropertyName("success")]
	public bool Success { get; set; }

	/// <summary>
	/// Ressourcen
	/// </summary>
	[JsonPropertyName("alarmResources")]
	public GroupAlarmAlarmResources AlarmResources { get; set; }

	/// <summary>
	/// Ereignis
	/// </summary>
	[JsonPropertyName("event")]
	public GroupAlarmEvent Event { get; set; }
	
}
