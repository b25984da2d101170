using System.Windows.Forms;
using System.Management;
namespace Modes
{
	/// <summary>
	/// Handler receiving TransferEventArgs with a name and a length.
	/// </summary>
	public delegate void FlashStatusHandler(object sender, Formats.TransferEventArgs e);
}
