using System.Text.Json.Serialization;

namespace ESV1.Core.Response.Divera;

/// <summary>
/// Alarm record in Divera replies. The IDs are non-nullable int, so a JSON null in them makes
/// System.Text.Json throw.
/// </summary>
public class DiveraData
{
	/// <summary>
	/// ID des Einsatzes
	/// </summary>
	[JsonPropertyName("id")]
	public int Id { get; set; }

	/// <summary>
	/// ID des Nutzers der den Einsatz erstellt hat
	/// </summary>
	[JsonPropertyName("author_id")]
	public int AuthorId { get; set; }

	/// <summary>
	/// ID des Clusters?
	/// </summary>
	[JsonPropertyName("cluster_id")]
	public int ClusterId { get; set; }

	/// <summary>
	/// ID des Alarmfaxkeys
	/// </summary>
	[JsonPropertyName("alarmcode_id")]
	public int AlarmcodeId { get; set; }


	/// <summary>
	/// ID des verbundenen Chats
	/// </summary>
	[JsonPropertyName("message_channel_id")]
	public int MessageChannelId { get; set; }

	/// <summary>
	/// Divera interne ID des Einsatzes
	/// </summary>
	[JsonPropertyName("foreign_id")]
	public string ForeignId { get; set; }

	/// <summary>
	/// Einsatzname
	/// </summary>
	[JsonPropertyName("title")]
	public string Title { get; set; }

	/// <summary>
	/// Einsatztext
	/// </summary>
	[JsonPropertyName("text")]
	public string Text { get; set; }

	/// <summary>
	/// Free text, passed through as received.
	/// </summary>
	[JsonPropertyName("report")]
	public string Report { get; set; }

	/// <summary>
	/// A single text line; the coordinates come separately in lat and lng.
	/// </summary>
	[JsonPropertyName("address")]
	public string Address { get; set; }

	/// <summary>
	/// Latitude
	/// </summary>
	[JsonPropertyName("lat")]
	public double Latitude { get; set; }

	/// <summary>
	/// Longitude
	/// </summary>
	[JsonPropertyName("lng")]
	public double Longitude { get; set; }
}
