using System.Windows.Forms;
using System.Management;
namespace Playback
{
	/// <summary>
	/// Values 0 to 16 are contiguous; adding entries in the middle shifts nothing only if values
	/// stay explicit.
	/// </summary>
	public enum PlaybackState: int
	{
		Stopped = 0,
		Starting = 1,
		Playing = 2,
		Paused = 3,
		Buffering = 4,
		Seeking = 5,
		Ended = 6,
		Error = 7,
		Muted = 8,
		Unmuted = 9,
		VolumeChanged = 10,
		Fullscreen = 11,
		Windowed = 12,
		Loading = 13,
		Loaded = 14,
		Closing = 15,
		Closed = 16
	}
}
