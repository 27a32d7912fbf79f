/*
 * Holds the group and vehicle mapping settings; both are created up front with their defaults.
 */
namespace ESV1.Core.Model.Divera;

using System.Text.Json.Serialization;

public class DiveraInstructions
{
    [JsonPropertyName("group")]
    public DiveraInstructionGroup Group { get; set; } = new();
    
    [JsonPropertyName("vehicle")]
    public DiveraInstructionVehicle Vehicle { get; set; } = new();
}
