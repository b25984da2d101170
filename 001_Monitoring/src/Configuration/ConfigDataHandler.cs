using System.Windows.Forms;
using System.Management;
namespace Configuration
{
	/// <summary>
	/// Handler receiving TransferEventArgs with a name and a length.
	/// </summary>
	public delegate void ConfigDataHandler(object sender, Formats.TransferEventArgs e);
}
