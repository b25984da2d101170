using System.Windows.Forms;
using System.Management;
namespace Modes
{
	/// <summary>
	/// Two-valued state; 0 is Idle.
	/// </summary>
	public enum FlashState: int
	{
		Idle = 0,
		Ready = 1
	}
}
