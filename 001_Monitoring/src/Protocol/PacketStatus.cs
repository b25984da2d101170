using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Packet states 0 to 5; values are explicit.
	/// </summary>
	public enum PacketStatus: int
	{
		Empty = 0,
		Queued = 1,
		Sending = 2,
		Sent = 3,
		Acknowledged = 4,
		Failed = 5
	}
}
