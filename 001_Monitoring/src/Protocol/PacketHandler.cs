using System;

using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	/// <summary>
	/// Plain event signature with no extra data.
	/// </summary>
	public delegate void PacketHandler(object sender, EventArgs e);
}
