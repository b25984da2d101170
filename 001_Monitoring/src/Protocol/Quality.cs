/*
 * Quality sizes are 2, 7 and 14, so the default zero matches none.
 */
namespace Protocol
{
    public enum Quality
    {
        Small = 2,
        Medium = 7,
        Large = 14
    }
}
