using System;

using System.Windows.Forms;
using System.Management;
namespace Playback
{
	/// <summary>
	/// Plain event signature with no extra data.
	/// </summary>
	public delegate void PlaybackStateHandler(object sender, EventArgs e);
}
