using ESV1.Core.Enum;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.PowerAlarm;

/// <summary>
/// Element für Alarmierung mittels PowerAlarm
/// </summary>
public class PowerAlarmAlarm
{
	/// <summary>
	/// Dieser Parameter steht allgemein zur API-Authentifizierung zur Verfügung, und 
	/// wird z.B. vom triggergroupalarm zur korrekten Alarmierung benötigt.
	/// </summary>
	[JsonPropertyName("apikey")]
	public string APIKey { get; set; }

	/// <summary>
	/// Mit dem Kürzel einer im PowerAlarm-Gruppenverwaltungsbereich angelegten Gruppe wird 
	/// die zu alarmierende Gruppe definiert. Das Kürzel ist nur für PowerAlarm-Admins sichtbar 
	/// und kann im 'Stammdaten'-Bereich des PowerAlarm-Adminbereichs vergeben werden.
	/// </summary>
	[JsonPropertyName("kuerzel")]
	public string GroupShortname { get; set; }

	/// <summary>
	/// Freitext
	/// </summary>
	[JsonPropertyName("text")]
	public string Text { get; set; }

	/// <summary>
	/// Breitengrad (siehe auch Geodaten Ortung)
	/// </summary>
	[JsonPropertyName("lat")]
	public double Latitude { get; set; }

	/// <summary>
	/// Längengrad (siehe auch Geodaten Ortung)
	/// </summary>
	[JsonPropertyName("long")]
	public double Longitude { get; set; }

	/// <summary>
	/// Straße
	/// </summary>
	[JsonPropertyName("strasse")]
	public decimal Street { get; set; }

	/// <summary>
	/// Hausnummer
	/// </summary>
	[JsonPropertyName("hsnr")]
	public string Housenumber { get; set; }

	/// <summary>
	/// Action bei Alarmierung über PowerAlarm. Zur Auslösung einer Gruppenalarmierung muss 
	/// Action auf "triggergroupalarm" gesetzt werden.
	/// </summary>
	[JsonPropertyName("action")]
	public string AlarmReceiver { get; set; } = "triggergroupalarm";

	/// <summary>
	/// Postleitzahl
	/// </summary>
	[JsonPropertyName("plz")]
	public int ZIPCode { get; set; } = 3;

	/// <summary>
	/// Sollen die PowerAlarm-internen Erkennung verwendet werden? (Default: true)
	/// </summary>
	[JsonPropertyName("ort")]
	public bool Location { get; set; } = true;
}
