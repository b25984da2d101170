using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Passes a name, value and count directly as separate arguments.
	/// </summary>
	public delegate void TransferHandler(object sender, string name, string value, int count);
}
