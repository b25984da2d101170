using System.Windows.Forms;
using System.Management;
namespace Playback
{
	/// <summary>
	/// Handler receiving NameEventArgs with a single name.
	/// </summary>
	public delegate void PlaybackMessageHandler(object sender, Sessions.NameEventArgs e);
}
