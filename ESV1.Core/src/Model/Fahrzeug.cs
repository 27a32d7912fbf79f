using System;

namespace ESV1.Core.Model;

/// <summary>
/// Datenbankmodell für Fahrzeuge
/// </summary>
public class Fahrzeug
{
	/// <summary>
	/// ID des Fahrzeuges
	/// </summary>
	public Guid Id { get; set; }
	/// <summary>
	/// Funkrufname des Fahrzeuges (langer Name)
	/// </summary>
	public string FunkrufnameLang { get; set; }

	/// <summary>
	/// Funkrufname des Fahrzeuges (kurzer Name)
	/// </summary>
	public string FunkrufnameKurz { get; set; }

	/// <summary>
	/// Kennzeichen
	/// </summary>
	public string Kennzeichen { get; set; }

	/// <summary>
	/// Fahrzeugbeschreibung
	/// </summary>
	public string Beschreibung { get; set; }

	/// <summary>
	/// Wache, welche dem Fahrzeug zugeordnet ist
	/// </summary>
	public Wache Wache { get; set; }

	/// <summary>
	/// Oberkategorie des Fahrzeuges (BF, HW, RW, KTW, NEF, etc)
	/// </summary>
	public Kategorie Kategorie { get; set; }
}
