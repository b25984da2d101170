using System;
using System.Diagnostics;
using System.Linq;
using Xunit;

namespace GameHouse.Tests
{
	public class ServerTests
	{
		[Fact]
		public void EnumerateLANsListsTheMachinesIPv4AddressesWithoutLoopback()
		{
			ProcessStartInfo ip = new ProcessStartInfo("ip", "-4 -o addr show") { RedirectStandardOutput = true, UseShellExecute = false };
			string[] expected = Process.Start(ip).StandardOutput.ReadToEnd()
				.Split('\n').Where(line => line.Contains(" inet ")).Select(line => line.Split(new[] { " inet " }, StringSplitOptions.None)[1].Split('/')[0])
				.Where(address => !address.StartsWith("127.")).OrderBy(a => a).ToArray();

			string[] actual = CaldeNo.GHServer.GHServer.EnumerateLANs().OrderBy(a => a).ToArray();

			Assert.Equal(expected, actual);
		}
	}
}
