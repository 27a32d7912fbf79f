using System.Text.Json.Serialization;

namespace ESV1.Core.Response.GroupAlarm;

/// <summary>
/// Label details nested in GroupAlarmLabel. Color is kept as text and not parsed.
/// </summary>
public class GroupAlarmLabel2
{
	/// <summary>
	/// Hexwert für Funktion
	/// </summary>
	[JsonPropertyName("color")]
	public string Color { get; set; }

	/// <summary>
	/// Name der Funktion
	/// </summary>
	[JsonPropertyName("name")]
	public string Name { get; set; }

	/// <summary>
	/// Einsatzorganisatiton ID
	/// </summary>
	[JsonPropertyName("organizationID")]
	public int OrganizationID { get; set; }
}
