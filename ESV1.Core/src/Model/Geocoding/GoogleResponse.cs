/*
 * JSON shapes for three geocoding answers: a Google geocoding result list, Nominatim place records
 * with their address parts, and NomProxResponse, which wraps a list of Nominatim records with a
 * numeric status code and status text. Nested classes mirror the Google JSON path
 * results[].geometry.location, so a point is read as Results[i].Geometry.Location.Latitude.
 * Properties missing from the JSON stay null or 0.
 */
using System.Collections.Generic;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.Geocoding
{
    public class GoogleResponse
    {
        [JsonPropertyName("results")]
        public List<GoogleData> Results { get; set; }

        /// <summary>
        /// Status is kept as plain text, so checks on it are string comparisons.
        /// </summary>
        [JsonPropertyName("status")]
        public string Status { get; set; }
        
        public class GoogleData
        {
            [JsonPropertyName("formatted_address")]
            public string FormattedAddress { get; set; }
            
            [JsonPropertyName("geometry")]
            public GoogleGeometry Geometry { get; set; }
            
            public class GoogleGeometry
            {
                [JsonPropertyName("location")]
                public Coordinate Location { get; set; }
                
                public class Coordinate
                {
                    [JsonPropertyName("lat")]
                    public double Latitude { get; set; }

                    [JsonPropertyName("lng")]
                    public double Longitude { get; set; }
                }
            }
        }
    }

    /// <summary>
    /// A place may carry only some of these parts, for example town but not city, and the parts it
    /// lacks stay null.
    /// </summary>
    public class NominatimAddress
    {
        
        [JsonPropertyName("house_number")]
        public string house_number { get; set; }
        
        [JsonPropertyName("road")]
        public string road { get; set; }
        
        [JsonPropertyName("village")]
        public string village { get; set; }
        
        [JsonPropertyName("town")]
        public string town { get; set; }
        
        [JsonPropertyName("city")]
        public string city { get; set; }
        
        [JsonPropertyName("county")]
        public string county { get; set; }
        
        [JsonPropertyName("state")]
        public string state { get; set; }
        
        [JsonPropertyName("country")]
        public string country { get; set; }
        
        [JsonPropertyName("postcode")]
        public string postcode { get; set; }
        
        /// <summary>
        /// The ISO 3166-2 subdivision code arrives under a hyphenated key, so the attribute maps it
        /// to statecode.
        /// </summary>
        [JsonPropertyName("ISO3166-2-lvl4")]
        public string statecode { get; set; }
        
        [JsonPropertyName("country_code")]
        public string countrycode { get; set; }
    }
    
    
    public class NominatimData
    {
        [JsonPropertyName("place_id")]
        public long place_id { get; set; }

        [JsonPropertyName("osm_id")]
        public long osm_id { get; set; }
        
        /// <summary>
        /// Coordinates are kept as strings; parse them with CultureInfo.InvariantCulture, since a
        /// culture with a decimal comma would misread "48.1".
        /// </summary>
        [JsonPropertyName("lat")]
        public string lat { get; set; }
        
        [JsonPropertyName("lon")]
        public string lon { get; set; }

        [JsonPropertyName("display_name")]
        public string display_name { get; set; }
        
        [JsonPropertyName("type")]
        public string type { get; set; }
        
        /// <summary>
        /// "class" is a C# keyword, so the property is named className and mapped back by the
        /// attribute.
        /// </summary>
        [JsonPropertyName("class")] 
        public string className { get; set; }
        
        
        [JsonPropertyName("address")]
        public NominatimAddress address { get; set; }
        
        
    }


    public class NomProxResponse
    {
        [JsonPropertyName("status-code")]
        public int StatusCode { get; set; }

        [JsonPropertyName("status")]
        public string Status { get; set; }
        
        [JsonPropertyName("response-body")]
        public List<NominatimData> ResponseBody { get; set; }
    }
}
