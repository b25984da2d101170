using System.Windows.Forms;
using System.Management;
namespace Formats
{
	/// <summary>
	/// Handler carrying a StatusEventArgs.
	/// </summary>
	public delegate void NotificationHandler(object sender, Formats.StatusEventArgs e);
}
