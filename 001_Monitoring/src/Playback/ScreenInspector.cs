using System.Windows.Forms;
namespace Playback
{
	/// <summary>
	/// Reads the size of the primary screen.
	/// </summary>
	public class ScreenInspector
	{
		// Methods
		public ScreenBounds GetScreenBounds()
		{
			ScreenBounds bounds = new ScreenBounds();
			bounds.Width = Screen.PrimaryScreen.Bounds.Width;
			bounds.Height = Screen.PrimaryScreen.Bounds.Height;
			return bounds;
		}

		// Nested Types
		public struct ScreenBounds
		{
			public int Width;
			public int Height;
		}
	}
}
