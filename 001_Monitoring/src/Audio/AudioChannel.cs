using System.Windows.Forms;
using System.Management;
namespace Audio
{
	/// <summary>
	/// Explicit values; Custom is the last one at 4.
	/// </summary>
	public enum AudioChannel: int
	{
		Mono = 0,
		Stereo = 1,
		Surround = 2,
		Quad = 3,
		Custom = 4
	}
}
