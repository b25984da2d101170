using System.Windows.Forms;
using System.Management;
using System.IO;
namespace Modes
{
	/// <summary>
	/// Handler receiving Playback.ErrorEventArgs with a message and a code.
	/// </summary>
	public delegate void FlashCommandHandler(object sender, Playback.ErrorEventArgs e);
}
