using System.ComponentModel;
using System.Windows.Forms;
using System.Management;
namespace Ui
{
	public partial class SettingsForm: Form
	{
		// Fields
		private Button acceptButton;
		private Button cancelButton;
		private Label firstLabel;
		private Label secondLabel;
		private Label thirdLabel;
		private Label fourthLabel;
		private CheckBox optionCheckBox;
		private TextBox firstTextBox;
		private TextBox secondTextBox;
		private ComboBox choiceComboBox;
		private string resultValue;
		private Container components = null;

		// Methods
		public SettingsForm()
		{
			// Visual styles must be enabled before controls are created.
			Application.EnableVisualStyles();
			InitializeComponent();
			// Needs at least one item in the combo box, or this throws.
			choiceComboBox.SelectedIndex = 0;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
