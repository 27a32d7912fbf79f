/*
 * Mapping setting for alarm vehicles, serialized as {"mapping":"name"} by default.
 */
namespace ESV1.Core.Model.Divera;

using System.Text.Json.Serialization;

public class DiveraInstructionVehicle
{
    [JsonPropertyName("mapping")]
    public string Mapping { get; set; }= "name";
}
