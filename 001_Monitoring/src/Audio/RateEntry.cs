using System.Windows.Forms;
using System.Management;
namespace Audio
{
	/// <summary>
	/// Named rate with a description.
	/// </summary>
	public class RateEntry
	{
		// Fields
		public string name;
		public string description;
		public double rate;
	}
}
