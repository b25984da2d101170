using System.Windows.Forms;
using System.Management;
namespace Errors
{
	/// <summary>
	/// Numeric values are explicit; keep them stable if they are stored or sent.
	/// </summary>
	public enum StorageKind: int
	{
		Idle = 0,
		Starting = 1,
		Running = 2,
		Paused = 3,
		Stopping = 4,
		Stopped = 5,
		Failed = 6,
		Loading = 7,
		Loaded = 8,
		Unloaded = 9
	}
}
