/*
 * Contact kinds with explicit integer values, Telefon 0 through Handy 3.
 */
namespace ESV1.Core.Enum
{
    public enum KontaktTyp
    {
        Telefon=0,
        Fax=1,
        Email=2,
        Handy=3
    }
}
