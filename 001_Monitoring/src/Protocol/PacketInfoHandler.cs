using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Passes command and argument strings directly as separate arguments.
	/// </summary>
	public delegate void PacketInfoHandler(object sender, string command, string argument);
}
