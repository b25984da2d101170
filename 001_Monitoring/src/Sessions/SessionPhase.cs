using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Explicit phase values 0 to 5.
	/// </summary>
	public enum SessionPhase: int
	{
		Starting = 0,
		Connecting = 1,
		Connected = 2,
		Authenticating = 3,
		Active = 4,
		Ending = 5
	}
}
