/*
 * Same shape as the optional content in Model.GroupAlarm: Newtonsoft.Json names, raw JToken
 * coordinates and a string address. GroupAlarmAlarmResponse uses this one.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Text.Json.Serialization;


namespace ESV1.Core.Model.Response.GroupAlarm;

public class GroupAlarmOptionalContent
{
	/// <summary>
	/// Latitude
	/// </summary>
	[JsonProperty("latitude")]
	public JToken Latitude { get; set; }

	/// <summary>
	/// Longitude
	/// </summary>
	[JsonProperty("longitude")]
	public JToken Longitude { get; set; }

	/// <summary>
	/// Adresse
	/// </summary>
	[JsonProperty("address")]
	public string Address { get; set; }
}
