using System;

using System.Windows.Forms;
using System.Management;
namespace Formats
{
	/// <summary>
	/// Game name plus the time it was last played.
	/// </summary>
	public class HistoryEntry
	{
		// Fields
		public string name;
		public DateTime lastPlayed;
	}
}
