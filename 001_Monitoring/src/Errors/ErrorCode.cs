/*
 * Error codes where None is zero and so the default; later members skip some numbers.
 */
namespace Errors
{
    public enum ErrorCode
    {
        None,
        InvalidInput,
        NotFound,
        AccessDenied,
        Conflict,
        Unavailable,
        /// <summary>
        /// Canceled is 8, so no member has 6 or 7; Expired through Incomplete take 9 to 13.
        /// </summary>
        Canceled = 8,
        Expired,
        Overflow,
        Corrupted,
        Unsupported,
        Incomplete,
        /// <summary>
        /// Exhausted is 15, then Disconnected through Failed take 16 to 25.
        /// </summary>
        Exhausted = 15,
        Disconnected,
        Throttled,
        Deprecated,
        Locked,
        Stale,
        Malformed,
        Blocked,
        Pending,
        Aborted,
        Failed
    }
}
