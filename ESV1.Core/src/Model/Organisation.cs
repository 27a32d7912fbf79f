using System;

namespace ESV1.Core.Model;
/// <summary>
/// Datenbankmodell für Organisationen
/// </summary>
public class Organisation
{
	/// <summary>
	/// ID der Organisation
	/// </summary>
	public Guid Id {  get; set; }
	/// <summary>
	/// Name der Organisation
	/// </summary>
	public string Name { get; set; }
	/// <summary>
	/// Abkürzung 
	/// </summary>
	public string Abkuerzung { get; set; }
	/// <summary>
	/// Beschreibung der Organisation
	/// </summary>
	public string Beschreibung { get; set; }
	/// <summary>
	/// Reuses the vehicle category type, so an organisation also carries an Oberkategorie.
	/// </summary>
	public Kategorie Kategorie { get; set; }
}
