using System;

namespace ESV1.Core.Model;
/// <summary>
/// Master data for alarm keywords, identified by Guid.
/// </summary>
public class Alarmstichwort
{
	/// <summary>
	/// ID des Alarmstichwortes
	/// </summary>
	public Guid Id { get; set;}

	/// <summary>
	/// Alarmstichwort
	/// </summary>
	public string Stichwort { get; set; }

	/// <summary>
	/// Beschreibung des Alarmstichwortes
	/// </summary>
	public string Beschreibung { get; set; }
}
