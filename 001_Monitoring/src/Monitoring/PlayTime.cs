using System.Windows.Forms;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Elapsed or remaining time; negative hours mean unlimited.
	/// </summary>
	public class PlayTime
	{
		// Fields
		public const char UnknownMarker = '∞';
		private long hours = 0;
		private byte minutes = 0;
		private byte seconds = 0;
		private bool isUnlimited = false;

		// Methods
		public PlayTime(long hours, byte minutes, byte seconds)
		{
			// Negative hours set unlimited but are still stored, so ToString tests hours directly.
			if (hours < 0)
			{
				isUnlimited = true;
			}
			this.hours = hours;
			this.minutes = minutes;
			this.seconds = seconds;
		}

		public override string ToString()
		{
			if (hours < 0)
			{
				return UnknownMarker.ToString();
			}
			// Pads each part to two digits, e.g. 5 h 3 min 9 s gives "05:03:09"; hours of 100 or
			// more stay unpadded.
			string text = (hours < 10 ? "0" + hours.ToString() : hours.ToString()) + ":";
			text += (minutes < 10 ? "0" + minutes.ToString() : minutes.ToString()) + ":";
			text += seconds < 10 ? "0" + seconds.ToString() : seconds.ToString();
			return text;
		}
	}
}
