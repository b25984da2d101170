using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Explicit flag values; 0 is None.
	/// </summary>
	public enum PacketFlag: int
	{
		None = 0,
		Compressed = 1
	}
}
