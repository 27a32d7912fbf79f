using System.Text.Json.Serialization;

namespace ESV1.Core.Response.GroupAlarm;

/// <summary>
/// One requested resource line in an alarm reply, together with its label.
/// </summary>
public class GroupAlarmLabel
{
	/// <summary>
	/// Anzahl der  Unterlassenen
	/// </summary>
	[JsonPropertyName("amount")]
	public int Amount { get; set; }


	/// <summary>
	/// Unterlassener?
	/// </summary>
	[JsonPropertyName("isSubstitute")]
	public bool IsSubstitute { get; set; }

	/// <summary>
	/// Ressource/Funktion
	/// </summary>
	[JsonPropertyName("label")]
	public GroupAlarmLabel2 Label { get; set; }

	/// <summary>
	/// Paired with IsSubstitute and bound from substitutedAmount.
	/// </summary>
	[JsonPropertyName("substitutedAmount")]
	public int SubstitutedAmount { get; set; }
}
