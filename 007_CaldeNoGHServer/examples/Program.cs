using System;
using CaldeNo.GHServer;

namespace GHServerExample
{
	/// <summary>
	/// Prints this machine's LAN addresses, the list the settings wizard offers.
	/// </summary>
	class Program
	{
		static void Main()
		{
			foreach (string address in GHServer.EnumerateLANs())
				Console.WriteLine(address);
		}
	}
}
