using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Packet kinds 0 to 3; values are explicit.
	/// </summary>
	public enum PacketType: int
	{
		Hello = 0,
		Data = 1,
		Acknowledgement = 2,
		Close = 3
	}
}
