/*
 * Access modes numbered from zero, so a default value means Off.
 */
namespace Modes
{
    public enum AccessMode
    {
        Off,
        ReadOnly,
        WriteOnly,
        Append,
        Exclusive
    }
}
