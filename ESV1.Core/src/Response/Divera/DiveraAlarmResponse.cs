using System.Text.Json.Serialization;

namespace ESV1.Core.Response.Divera;

/// <summary>
/// Reply to a Divera alarm request; Data holds the alarm record.
/// </summary>
public class DiveraAlarmResponse
{
	/// <summary>
	/// Status Code
	/// </summary>
	[JsonPropertyName("success")]
	public bool Success { get; set; }

	/// <summary>
	/// Gibt die Antwort zurück
	/// </summary>
	[JsonPropertyName("data")]
	public DiveraData Data { get; set; }

	[JsonPropertyName("ucr")]
	public int UCR { get; set; }
}
