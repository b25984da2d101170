using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Handler receiving TransferEventArgs with a name and a length.
	/// </summary>
	public delegate void SessionDataHandler(object sender, Formats.TransferEventArgs e);
}
