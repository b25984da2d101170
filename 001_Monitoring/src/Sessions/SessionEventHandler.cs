using System;

using System.Windows.Forms;
using System.Management;
namespace Sessions
{
	/// <summary>
	/// Plain event signature with no extra data.
	/// </summary>
	public delegate void SessionEventHandler(object sender, EventArgs e);
}
