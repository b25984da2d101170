using System;

using System.Windows.Forms;
using System.Management;
namespace Formats
{
	/// <summary>
	/// Carries a status string; the value is kept private with no getter shown.
	/// </summary>
	public class StatusEventArgs: EventArgs	
	{

		private readonly string status;
		public StatusEventArgs(string s)
		{
			status = s;
		}
	}
}
