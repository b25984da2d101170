using System.Windows.Forms;
using System.Management;
namespace Errors
{
	/// <summary>
	/// Numeric values are explicit; keep them stable if they are stored or sent.
	/// </summary>
	public enum StorageMode: int
	{
		None = 0,
		Read = 1,
		Write = 2,
		Append = 3,
		Delete = 4,
		Rename = 5,
		Copy = 6
	}
}
