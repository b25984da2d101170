using System.Collections;
using System.Windows.Forms;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Holds the client's session flags; -1 marks unset minutes, session id and balance.
	/// </summary>
	public class ClientState
	{
		// Fields
		private bool isConnected = false;
		private bool isLocked = false;
		private bool isTimed = false;
		private bool isPrepaid = false;
		private bool isPaused = false;
		private bool isAdmin = false;
		private bool isShuttingDown = false;
		private int remainingMinutes = -1;
		private int sessionId = -1;
		private string userName = "";
		private ArrayList runningGames = null;
		private double balance = -1.0;
	}
}
