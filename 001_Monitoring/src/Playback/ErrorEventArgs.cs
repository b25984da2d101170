using System;

using System.Windows.Forms;
using System.Management;
using System.IO;
namespace Playback
{
	/// <summary>
	/// Carries a message plus a PlaybackErrorCode; both are readonly after construction.
	/// </summary>
	public class ErrorEventArgs: EventArgs	
	{

		private readonly PlaybackErrorCode errorCode;
		private readonly string message;
		public ErrorEventArgs(string s, PlaybackErrorCode code)
		{
			errorCode = code;
			message = s;
		}
	}
}
