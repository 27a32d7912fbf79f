using System.Text.Json.Serialization;

namespace ESV1.Core.Response.PowerAlarm;

/// <summary>
/// Reply of the PowerAlarm interface. Success and error are separate flags, and errortext carries
/// the message.
/// </summary>
public class PowerAlarmAlarmResponse
{

	/// <summary>
	/// Erfolgsmeldung bei PowerAlarm Schnittstelle
	/// </summary>
	[JsonPropertyName("success")]
	public bool Success { get; set; }

	/// <summary>
	/// Fehlermeldung bei PowerAlarm Schnittstelle
	/// </summary>
	[JsonPropertyName("error")]
	public bool Error { get; set; }
	
	/// <summary>
	/// Fehlermeldung bei PowerAlarm Schnittstelle
	/// </summary>
	[JsonPropertyName("errortext")]
	public string ErrorText { get; set; }
}
