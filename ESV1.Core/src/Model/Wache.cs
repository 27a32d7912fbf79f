using System;
using System.Collections.Generic;

namespace ESV1.Core.Model;


/// <summary>
/// Datenbankmodell für Wachen/Standorte
/// </summary>
public class Wache
{
	/// <summary>
	/// ID der Wache
	/// </summary>
	public Guid Id { get; set; }

	/// <summary>
	/// Name der Wache
	/// </summary>
	public string Name { get; set; }

	/// <summary>
	/// Beschreibung der Wache
	/// </summary>
	public string Beschreibung { get; set; }

	/// <summary>
	/// Organisation der Wache
	/// </summary>
	public Organisation Organisation { get; set; }

	/// <summary>
	/// Straße
	/// </summary>
	public string Strasse { get; set; }

	/// <summary>
	/// Hausnummer
	/// </summary>
	public string Hausnummer { get; set;}

	/// <summary>
	/// Kept as text so that leading zeros survive, for example 01067.
	/// </summary>
	public string PLZ { get; set; }

	/// <summary>
	/// Ort
	/// </summary>
	public string Ort { get; set; }

	/// <summary>
	/// Laenge- / Breitengrad
	/// </summary>
	public string Latitude { get; set;}
	/// <summary>
	/// Stored as text, unlike the double coordinates in the alert types, so it must be parsed
	/// before numeric use.
	/// </summary>
	public string Longitude { get; set;}

	/// <summary>
	/// Hauptansprechpartner (Wache melden im Einsatz)
	/// </summary>
	public Kontakt Ansprechpartner { get; set; }

	/// <summary>
	/// Sonstige Kontakte vor Ort
	/// </summary>
	public List<Kontakt> Kontakte { get; set; }
}
