// Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash),
// a renderer this machine does not have: a plain Control with the members the client calls,
// painting a blank surface that names the movie it was given.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace AxShockwaveFlashObjects
{
	public class AxShockwaveFlash : Control, ISupportInitialize
	{
		private string movie = string.Empty;

		public void LoadMovie(int layer, string url)
		{
			movie = url;
			Invalidate();
		}

		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			e.Graphics.DrawString("Flash movie: " + movie, Font, SystemBrushes.ControlText, 8, 8);
		}
	}
}
