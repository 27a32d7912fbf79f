/*
 * Divera reply read from JSON, holding a success flag, a DiveraData payload and the ucr integer.
 */
using System.Text.Json.Serialization;

namespace ESV1.Core.Response.Divera;

public class DiveraCloseResponse
{
	[JsonPropertyName("success")]
	public bool Success { get; set; }

	[JsonPropertyName("data")]
	public DiveraData Data { get; set; }

	[JsonPropertyName("ucr")]
	public int UCR { get; set; }
}
