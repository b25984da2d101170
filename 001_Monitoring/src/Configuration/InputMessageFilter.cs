using System.Windows.Forms;
namespace Configuration
{
	/// <summary>
	/// Swallows Alt+F4 for the whole application, so the covering window can't be closed from the
	/// keyboard; every other message passes.
	/// </summary>
	public class InputMessageFilter: IMessageFilter
	{
		// Fields
		private const int SystemKeyDownMessage = 0x104;

		// Methods
		public bool PreFilterMessage(ref Message m)
		{
			return m.Msg == SystemKeyDownMessage && (Keys)(int)m.WParam == Keys.F4;
		}
	}
}
