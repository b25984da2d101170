using System.Windows.Forms;
using System.Management;
namespace Errors
{
	/// <summary>
	/// Two-valued switch; 0 is Inactive.
	/// </summary>
	public enum StorageAccess: int
	{
		Inactive = 0,
		Active = 1
	}
}
