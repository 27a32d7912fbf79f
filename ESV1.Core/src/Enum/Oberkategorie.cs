/*
 * Top-level categories; OrganisationViewModel assigns Organisation to every category it creates.
 */
namespace ESV1.Core.Enum
{
    public enum Oberkategorie
    {
        Fahrzeug=0,
        Organisation=1,
        Objekt=2
    }
}
