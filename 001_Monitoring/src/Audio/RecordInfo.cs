/*
 * Holds four strings for one record: title, path, author and version.
 */
namespace Audio
{
    public struct RecordInfo
    {
        public string Title;
        public string Path;
        public string Author;
        public string Version;
    }
}
