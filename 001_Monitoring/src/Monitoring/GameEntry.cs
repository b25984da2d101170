using System.Windows.Forms;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Describes a launchable game; processId -1 means no process is running.
	/// </summary>
	public class GameEntry
	{
		// Fields
		private bool isRunning = false;
		private bool isLimited = false;
		private bool isBlocked = false;
		/// <summary>
		/// Default volume is 100.
		/// </summary>
		private byte volume = 100;
		private long processId = -1;
		private string title = "";
		private string path = "";
		private string arguments = "";
		private string imageFile = "";
		private PlayTime playTime = null;
		private double cost = 0.0;

		// Methods
		public GameEntry(string title, string path)
		{
			this.title = title;
			this.path = path;
		}
	}
}
