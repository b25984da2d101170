using System;

using System.Windows.Forms;
using System.Management;
namespace Formats
{
	/// <summary>
	/// Pairs a name with a length; both are fixed at construction.
	/// </summary>
	public class TransferEventArgs: EventArgs	
	{

		private readonly long length;
		private readonly string name;
		public TransferEventArgs(string s, long l)
		{
			name = s;
			length = l;
		}
	}
}
