using System.Windows.Forms;
using System.Management;
namespace Configuration
{
	/// <summary>
	/// Two-valued switch; 0 is Disabled.
	/// </summary>
	public enum ConfigState: int
	{
		Disabled = 0,
		Enabled = 1
	}
}
