using ESV1.Core.Model.Response.GroupAlarm;
using System.Text.Json.Serialization;

namespace ESV1.Core.Model.GroupAlarm;

/// <summary>
/// Request body for creating a GroupAlarm alarm.
/// </summary>
public class GroupAlarmCreateAlarm
{

	/// <summary>
	/// Abweichender Name des Alarmierenden
	/// </summary>
	[JsonPropertyName("creatorName")]
	public string CreatorName { get; set; }

	/// <summary>
	/// ID des bereits angelegten Ereignisses (muss sich auf die organizationID beziehen) &lt;br&gt;&lt;b&gt;Bsp.:&lt;/b&gt; 1500001234
	/// </summary>
	[JsonPropertyName("eventID")]
	public long EventID { get; set; }

	/// <summary>
	/// Ein Ereignis wird benötigt. Dabei kann eine ID vorgegeben werden, das muss aber nicht vorgegeben werden. &lt;br&gt;&lt;b&gt;Bsp.:&lt;/b&gt; 1500001234<br>&lt;b&gt;Pflichtparameter&lt;/b&gt;
	/// </summary>
	[JsonPropertyName("eventExternalID")]
	public string EventExternalID { get; set; }

	/// <summary>
	/// Name des Ereignisses &lt;br&gt;&lt;b&gt;Bsp.:&lt;/b&gt; Laderaumbrand A1
	/// </summary>
	[JsonPropertyName("eventName")]
	public string EventName { get; set; }

	/// <summary>
	/// Einsatzinformation an die Rückmeldung angefügt wird &lt;br&gt;&lt;b&gt;Beschränkung:&lt;/b&gt; 490 Zeichen Länge &lt;br&gt;&lt;b&gt;Bsp.:&lt;/b&gt; Das Löschen der Flammen gestaltet sich schwierig aufgrund von Dämmstoffen an der Decke.<br>&lt;b&gt;Pflichtparameter&lt;/b&gt;
	/// </summary>
	[JsonPropertyName("message")]
	public string Message { get; set; }

	[JsonPropertyName("mode")]
	public string Mode { get; set; }

	[JsonPropertyName("organizationID")]
	public int OrganizationID { get; set; }

	/// <summary>
	/// Resolves to the Model.GroupAlarm type, whose labels carry labelID. Labels itself starts out
	/// null.
	/// </summary>
	[JsonPropertyName("alarmResources")]
	public GroupAlarmAlarmResources AlarmResources { get; set; } = new GroupAlarmAlarmResources();

	/// <summary>
	/// Resolves to Model.GroupAlarm.GroupAlarmOptionalContent and starts empty; System.Text.Json
	/// ignores its Newtonsoft attributes.
	/// </summary>
	[JsonPropertyName("optionalContent")]
	public GroupAlarmOptionalContent OptionalContent { get; set; } = new GroupAlarmOptionalContent();

}
