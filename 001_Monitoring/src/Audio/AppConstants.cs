using System;
using System.Text;
using System.Windows.Forms;
using System.Management;
using System.Security.Cryptography;
namespace Audio
{
	internal class AppConstants
	{
		// Fields
		internal const int MaxRetries = 4;
		/// <summary>
		/// 0x400 is 1024 bytes.
		/// </summary>
		internal const int BufferSize = 0x400;
		/// <summary>
		/// Multi-character separator used between message fields.
		/// </summary>
		public const string Separator = "¶SplT¶";

		// Methods
		/// <summary>
		/// The form a field travels in between client and server: Base64 of its UTF-8 bytes, which
		/// can never contain Separator.
		/// </summary>
		internal static string Encode(string text)
		{
			return Convert.ToBase64String(Encoding.UTF8.GetBytes(text));
		}
	}
}
