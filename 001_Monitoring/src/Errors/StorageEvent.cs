using System.Windows.Forms;
using System.Management;
namespace Errors
{
	/// <summary>
	/// Values 0 to 24 are explicit and contiguous; ClosedEvent is 3.
	/// </summary>
	public enum StorageEvent: int
	{
		Created = 0,
		Opened = 1,
		Changed = 2,
		ClosedEvent = 3,
		Deleted = 4,
		Renamed = 5,
		Moved = 6,
		Copied = 7,
		Locked = 8,
		Unlocked = 9,
		Flushed = 10,
		Truncated = 11,
		Expanded = 12,
		Shrunk = 13,
		Scanned = 14,
		Indexed = 15,
		Synced = 16,
		Backed = 17,
		Restored = 18,
		Compressed = 19,
		Encrypted = 20,
		Decrypted = 21,
		Validated = 22,
		Repaired = 23,
		Archived = 24
	}
}
