using System;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;
/// <summary>
/// Query for listing alarms. Limit and Offset page through the results: with limit 10 and offset
/// 20, items 21 to 30 come back.
/// </summary>
public class GroupAlarmGetAlarms
{
	/// <summary>
    /// Unique ID der Einsatzorganisation
    /// </summary>
	[JsonPropertyName("organization")]
	public int OrganizationID { get; set; }
	/// <summary>
	/// Typ "alarm"
	/// </summary>
	[JsonPropertyName("type")]
	public string? Type { get; set; }

	/// <summary>
	/// Anzahl der abzufragenden Alarme
	/// </summary>
	[JsonPropertyName("limit")]
	public int Limit { get; set; }

	/// <summary>
	/// Versatz der abzufragenden Datensätze
	/// </summary>
	[JsonPropertyName("offset")]
	public int Offset { get; set; }

	/// <summary>
	/// Eindeutige Einsatz-ID (ID wird von Gruppenalarm bereitgestellt)
	/// </summary>
	[JsonPropertyName("event")]
	public long EventID { get; set; }

}
