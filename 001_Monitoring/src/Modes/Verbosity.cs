/*
 * Verbosity values run from 0x100 to 0x105; Verbose's 260 is 0x104.
 */
namespace Modes
{
    public enum Verbosity
    {
        Quiet = 0x100,
        Normal = 0x101,
        Verbose = 260,
        Debug = 0x105
    }
}
