/*
 * Response of an Open-Elevation lookup: a list of results, each holding latitude, longitude and
 * elevation as doubles, mapped from the JSON names latitude, longitude and elevation.
 */
namespace ESV1.Core.Model.Geocoding;

using System.Collections.Generic;
using System.Text.Json.Serialization;

public class OpenElevationResponse
{
    [JsonPropertyName("results")]
    public List<OpenElevationData> Results { get; set; }

    public class OpenElevationData
    {
        [JsonPropertyName("latitude")]
        public double Lat { get; set; }

        [JsonPropertyName("longitude")]
        public double Lon { get; set; }

        [JsonPropertyName("elevation")]
        public double Elevation { get; set; }
    }
}
