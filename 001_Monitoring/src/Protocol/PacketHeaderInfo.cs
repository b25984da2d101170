using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Pairs a ConfigState with a message string.
	/// </summary>
	public struct PacketHeaderInfo
	{
		// Fields
		public Configuration.ConfigState state;
		public string message;
	}
}
