/*
 * Three data formats, where Binary is zero and so the default.
 */
namespace Formats
{
    public enum DataFormat
    {
        Binary,
        Text,
        Json
    }
}
