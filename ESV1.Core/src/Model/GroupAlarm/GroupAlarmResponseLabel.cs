using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;
/// <summary>
/// Reply label; unlike the request label, it embeds the label object.
/// </summary>
public class GroupAlarmResponseLabel
{
	/// <summary>
	/// Ressource/Funktion
	/// </summary>
	[JsonPropertyName("label")]
	public GroupAlarmResponseLabelElement Label { get; set; }

	/// <summary>
	/// Anzahl der alamierten Ressourcen/Funktionen
	/// </summary>
	[JsonPropertyName("amount")]
	public int Amount { get; set; }
}
