using System;

using System.Windows.Forms;
using System.Management;
namespace Audio
{
	/// <summary>
	/// Plain event signature with no extra data.
	/// </summary>
	public delegate void AudioEventHandler(object sender, EventArgs e);
}
