/*
 * Three alarm interface partners with explicit integer values 0 to 2.
 */
namespace ESV1.Core.Enum
{
    public enum AlarmInterfacePartner
    {
        GroupAlarm=0,
        Divera=1,
        Poweralarm=2
    }
}
