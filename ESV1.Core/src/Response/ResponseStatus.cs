/*
 * Two outcomes; Success is 0, so default(ResponseStatus) is Success.
 */
namespace ESV1.Core.Response
{
    public enum ResponseStatus
    {
        Success = 0,
        Failed  = 1,
    }
}
