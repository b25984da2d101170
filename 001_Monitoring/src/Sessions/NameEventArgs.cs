using System;

using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Carries a single name string, fixed at construction.
	/// </summary>
	public class NameEventArgs: EventArgs	
	{

		private readonly string name;
		public NameEventArgs(string s)
		{
			name = s;
		}
	}
}
