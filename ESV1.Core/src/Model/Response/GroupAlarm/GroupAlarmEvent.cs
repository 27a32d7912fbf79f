/*
 * Event data in response form, mapped with System.Text.Json; unlike the event in the model
 * namespace, startDate binds to DateTime and the IDs are 32-bit.
 */
using System;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.Response.GroupAlarm;

public class GroupAlarmEvent
{
	/// <summary>
	/// Einsatzname
	/// </summary>
	[JsonPropertyName("name")]
	public string Name { get; set; }

	/// <summary>
	/// Einsatzorganisation
	/// </summary>
	[JsonPropertyName("organizationID")]
	public int OrganizationID { get; set; }


	[JsonPropertyName("startDate")]
	public DateTime startDate { get; set; }

	[JsonPropertyName("id")]
	public int ID { get; set; }
}
