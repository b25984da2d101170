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
		private byte[] packet;

		// Methods
		public PacketBuffer()
		{
			// Header fields are set before Build so it sees complete values.
			headerSize = HeaderLength;
			flags = 0;
			sequence = 0;
			command = 45;
			checksum = 0;
			payload = new byte[PayloadCapacity];
			for (int index = 0; index < payload.Length; index++)
			{
				// Fills the whole payload with byte 35, the '#' character.
				payload[index] = 35;
			}
			Build();
		}

		/// <summary>
		/// Lays the header and the payload into one packet; the checksum is the 16-bit sum of the
		/// payload bytes. Multi-byte fields go low byte first.
		/// </summary>
		private void Build()
		{
			checksum = 0;
			foreach (byte value in payload)
			{
				checksum = (ushort)(checksum + value);
			}
			packet = new byte[MaxPacketLength];
			packet[0] = headerSize;
			packet[1] = flags;
			packet[2] = (byte)sequence;
			packet[3] = (byte)(sequence >> 8);
			packet[4] = (byte)command;
			packet[5] = (byte)(command >> 8);
			packet[6] = (byte)checksum;
			packet[7] = (byte)(checksum >> 8);
			payload.CopyTo(packet, HeaderLength);
		}
	}
}
