using System;

using System.Windows.Forms;
using System.Management;
namespace Modes
{
	/// <summary>
	/// Plain event signature with no extra data.
	/// </summary>
	public delegate void FlashEventHandler(object sender, EventArgs e);
}
