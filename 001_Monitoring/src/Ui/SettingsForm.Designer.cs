using System.Windows.Forms;
namespace Ui
{
	public partial class SettingsForm
	{
		private void InitializeComponent()
		{
			this.firstLabel = new System.Windows.Forms.Label();
			this.firstTextBox = new System.Windows.Forms.TextBox();
			this.secondLabel = new System.Windows.Forms.Label();
			this.secondTextBox = new System.Windows.Forms.TextBox();
			this.thirdLabel = new System.Windows.Forms.Label();
			this.choiceComboBox = new System.Windows.Forms.ComboBox();
			this.fourthLabel = new System.Windows.Forms.Label();
			this.optionCheckBox = new System.Windows.Forms.CheckBox();
			this.acceptButton = new System.Windows.Forms.Button();
			this.cancelButton = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// firstLabel
			// 
			this.firstLabel.Location = new System.Drawing.Point(12, 15);
			this.firstLabel.Name = "firstLabel";
			this.firstLabel.Size = new System.Drawing.Size(100, 16);
			this.firstLabel.Text = "Server address:";
			// 
			// firstTextBox
			// 
			this.firstTextBox.Location = new System.Drawing.Point(116, 12);
			this.firstTextBox.Name = "firstTextBox";
			this.firstTextBox.Size = new System.Drawing.Size(160, 20);
			this.firstTextBox.TabIndex = 0;
			// 
			// secondLabel
			// 
			this.secondLabel.Location = new System.Drawing.Point(12, 43);
			this.secondLabel.Name = "secondLabel";
			this.secondLabel.Size = new System.Drawing.Size(100, 16);
			this.secondLabel.Text = "Server port:";
			// 
			// secondTextBox
			// 
			this.secondTextBox.Location = new System.Drawing.Point(116, 40);
			this.secondTextBox.Name = "secondTextBox";
			this.secondTextBox.Size = new System.Drawing.Size(160, 20);
			this.secondTextBox.TabIndex = 1;
			// 
			// thirdLabel
			// 
			this.thirdLabel.Location = new System.Drawing.Point(12, 71);
			this.thirdLabel.Name = "thirdLabel";
			this.thirdLabel.Size = new System.Drawing.Size(100, 16);
			this.thirdLabel.Text = "Security level:";
			// 
			// choiceComboBox
			// 
			this.choiceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.choiceComboBox.Items.AddRange(System.Enum.GetNames(typeof(Configuration.Level)));
			this.choiceComboBox.Location = new System.Drawing.Point(116, 68);
			this.choiceComboBox.Name = "choiceComboBox";
			this.choiceComboBox.Size = new System.Drawing.Size(160, 21);
			this.choiceComboBox.TabIndex = 2;
			// 
			// fourthLabel
			// 
			this.fourthLabel.Location = new System.Drawing.Point(12, 128);
			this.fourthLabel.Name = "fourthLabel";
			this.fourthLabel.Size = new System.Drawing.Size(276, 16);
			this.fourthLabel.Text = "The client uses these settings from its next start.";
			// 
			// optionCheckBox
			// 
			this.optionCheckBox.Location = new System.Drawing.Point(116, 98);
			this.optionCheckBox.Name = "optionCheckBox";
			this.optionCheckBox.Size = new System.Drawing.Size(160, 20);
			this.optionCheckBox.TabIndex = 3;
			this.optionCheckBox.Text = "Lock the client";
			// 
			// acceptButton
			// 
			this.acceptButton.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.acceptButton.Location = new System.Drawing.Point(120, 152);
			this.acceptButton.Name = "acceptButton";
			this.acceptButton.Size = new System.Drawing.Size(75, 23);
			this.acceptButton.TabIndex = 4;
			this.acceptButton.Text = "Accept";
			// 
			// cancelButton
			// 
			this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.cancelButton.Location = new System.Drawing.Point(201, 152);
			this.cancelButton.Name = "cancelButton";
			this.cancelButton.Size = new System.Drawing.Size(75, 23);
			this.cancelButton.TabIndex = 5;
			this.cancelButton.Text = "Cancel";
			// 
			// SettingsForm
			// 
			this.AcceptButton = this.acceptButton;
			this.CancelButton = this.cancelButton;
			this.ClientSize = new System.Drawing.Size(288, 187);
			this.Controls.Add(this.firstLabel);
			this.Controls.Add(this.firstTextBox);
			this.Controls.Add(this.secondLabel);
			this.Controls.Add(this.secondTextBox);
			this.Controls.Add(this.thirdLabel);
			this.Controls.Add(this.choiceComboBox);
			this.Controls.Add(this.optionCheckBox);
			this.Controls.Add(this.fourthLabel);
			this.Controls.Add(this.acceptButton);
			this.Controls.Add(this.cancelButton);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "SettingsForm";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Client Settings";
			this.ResumeLayout(false);
			this.PerformLayout();
		}
	}
}
