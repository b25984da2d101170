/*
 * Capability values mostly set one bit each, with Read 1 and Write 2.
 */
namespace Formats
{
    public enum Capabilities
    {
        None,
        Read,
        Write,
        Execute = 0x4,
        Delete = 0x8,
        Share = 0x10,
        Compress = 0x2000,
        Encrypt = 0x10000,
        Reserved = 0x110000,
        Archive = 0x20000,
        /// <summary>
        /// Mirror is bit 0x40000 plus Execute, and MirrorRead adds Read to that.
        /// </summary>
        Mirror = 0x40004,
        MirrorRead = 0x40005
    }
}
