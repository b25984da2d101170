using System.Windows.Forms;
using System.Management;
namespace Protocol
{
	internal partial class PacketBuffer
	{
		// Fields
		public const int HeaderLength = 8;
		/// <summary>
		/// 0x20 is 32 bytes; with the 8-byte header this gives MaxPacketLength 40.
		/// </summary>
		public const int PayloadCapacity = 0x20;
		public const int MaxPacketLength = 40;
		private byte headerSize;
		private byte flags;
		private ushort sequence;
		private ushort command;
		private ushort checksum;
		private byte[] payload;

		// Methods
		public PacketBuffer()
		{
			// Header fields are set before Build so it sees complete values.
			headerSize = HeaderLength;
			flags = 0;
			sequence = ushort.Parse("0");
			command = ushort.Parse("45");
			checksum = ushort.Parse("0");
			payload = new byte[PayloadCapacity];
			for (int index = 0; index < payload.Length; index++)
			{
				// Fills the whole payload with byte 35, the '#' character.
				payload[index] = 35;
			}
			Build();
		}
	}
}
