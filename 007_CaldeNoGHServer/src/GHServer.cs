using System;
using System.Collections.Generic;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;

namespace CaldeNo.GHServer
{
    /// <summary>
    /// The game-house server
    /// </summary>
    public class GHServer
    {
        /// <summary>
        /// Returns this machine's IPv4 LAN addresses, loopback left out
        /// </summary>
        public static string[] EnumerateLANs()
        {
            List<string> addresses = new List<string>();
            foreach (NetworkInterface adapter in NetworkInterface.GetAllNetworkInterfaces())
            {
                foreach (UnicastIPAddressInformation unicast in adapter.GetIPProperties().UnicastAddresses)
                {
                    IPAddress address = unicast.Address;
                    if (address.AddressFamily == AddressFamily.InterNetwork && !IPAddress.IsLoopback(address))
                        addresses.Add(address.ToString());
                }
            }
            return addresses.ToArray();
        }
    }
}
