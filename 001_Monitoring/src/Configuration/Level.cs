/*
 * Three ordered levels, where Low is zero and so the default.
 */
namespace Configuration
{
    public enum Level
    {
        Low,
        Medium,
        High
    }
}
