using System.Windows.Forms;
using System.Management;
namespace Monitoring
{
	/// <summary>
	/// Empty class; no members are declared.
	/// </summary>
	public class SessionState
	{
	}
}
