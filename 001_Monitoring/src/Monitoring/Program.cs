using System;
using System.Windows.Forms;
namespace Monitoring
{
	internal static class Program
	{
		[STAThread]
		private static void Main()
		{
			Application.Run(new ClientForm());
		}
	}
}
