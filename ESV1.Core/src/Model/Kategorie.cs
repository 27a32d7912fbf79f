using ESV1.Core.Enum;
using System;

namespace ESV1.Core.Model;

/// <summary>
/// Datenbankmodell für Fahrzeugkategorien
/// </summary>
public class Kategorie
{
	/// <summary>
	/// ID der Fahrzeugkategorie 
	/// </summary>
	public Guid Id { get; set; }

	/// <summary>
	/// Name der Kategorie
	/// </summary>
	public string Name { get; set; }

	/// <summary>
	/// Kategorieoberbegriff
	/// </summary>
	public Oberkategorie Oberkategorie { get; set; }
}
