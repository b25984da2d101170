using System.Windows.Forms;
using System.Management;
namespace Modes
{
	/// <summary>
	/// Wraps the Flash ActiveX control used for the menu.
	/// </summary>
	public class FlashPlayerHost
	{
		// Fields
		private AxShockwaveFlashObjects.AxShockwaveFlash flashPlayer;

		// Methods
		public FlashPlayerHost(AxShockwaveFlashObjects.AxShockwaveFlash player)
		{
			flashPlayer = player;
		}

		/// <summary>
		/// Loads the movie into the player's base layer.
		/// </summary>
		public void LoadMovie(string path)
		{
			flashPlayer.LoadMovie(0, path);
		}
	}
}
