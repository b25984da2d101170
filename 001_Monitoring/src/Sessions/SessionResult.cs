using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Explicit result values; 0 is Success.
	/// </summary>
	public enum SessionResult: int
	{
		Success = 0,
		Failure = 1,
		Cancelled = 2
	}
}
