using System;

using System.Windows.Forms;
using System.Management;
namespace Progress
{
	/// <summary>
	/// Pairs a message with a percent; the constructor does not check its range.
	/// </summary>
	public class ProgressEventArgs: EventArgs	
	{

		private readonly string message;
		private readonly int percent;
		public ProgressEventArgs(string s, int i)
		{
			message = s;
			percent = i;
		}
	}
}
