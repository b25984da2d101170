using System.Windows.Forms;
using System.Management;
namespace Playback
{
	public enum PlaybackErrorCode: int
	{
		Success = 0,
		Cancelled = 1,
		Timeout = 2,
		ConnectionFailed = 3,
		HostNotFound = 4,
		AccessDenied = 5,
		InvalidData = 6,
		Busy = 7,
		Closed = 8,
		Retry = 9,
		Refused = 10,
		Reset = 11,
		Aborted = 12,
		Unknown = 13,
		/// <summary>
		/// These two values are far above the rest; code using them must not assume the values are
		/// contiguous.
		/// </summary>
		AddressUnavailable = 10049,
		NotConnected = 10057
	}
}
