/*
 * Mapping setting for alarm groups, serialized as {"mapping":"ric"} by default.
 */
namespace ESV1.Core.Model.Divera;

using System.Text.Json.Serialization;

public class DiveraInstructionGroup
{
    [JsonPropertyName("mapping")]
    public string Mapping { get; set; } = "ric";
}
