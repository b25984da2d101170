using System.Windows.Forms;
using System.Management;
namespace Configuration
{
	/// <summary>
	/// Explicit scope values 0 to 2.
	/// </summary>
	public enum ConfigScope: int
	{
		Global = 0,
		User = 1,
		Machine = 2
	}
}
