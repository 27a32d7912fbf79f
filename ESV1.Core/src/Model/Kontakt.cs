using ESV1.Core.Enum;
using System;

namespace ESV1.Core.Model;

/// <summary>
/// Datenbankmodell für Kontakte
/// </summary>
public class Kontakt
{
	/// <summary>
	/// ID des Kontaktes
	/// </summary>
	public Guid Id { get; set; }

	/// <summary>
	/// Name des Kontaktes
	/// </summary>
	public string Name { get; set; }

	/// <summary>
	/// Telefonnummer
	/// </summary>
	public string Erreichbarkeit { get; set; }

	/// <summary>
	/// Typ des Kontaktes
	/// </summary>
	public KontaktTyp KontaktTyp { get; set; }
}
