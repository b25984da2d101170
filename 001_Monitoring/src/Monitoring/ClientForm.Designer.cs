using System.Windows.Forms;
namespace Monitoring
{
	public partial class ClientForm
	{
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.flashPlayer = new AxShockwaveFlashObjects.AxShockwaveFlash();
			((System.ComponentModel.ISupportInitialize)(this.flashPlayer)).BeginInit();
			this.SuspendLayout();
			// 
			// flashPlayer
			// 
			this.flashPlayer.Location = new System.Drawing.Point(0, 0);
			this.flashPlayer.Name = "flashPlayer";
			this.flashPlayer.Size = new System.Drawing.Size(800, 600);
			this.flashPlayer.TabIndex = 0;
			// 
			// ClientForm
			// 
			this.ClientSize = new System.Drawing.Size(800, 600);
			this.Controls.Add(this.flashPlayer);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "ClientForm";
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
			this.Text = "GameHouseClient";
			((System.ComponentModel.ISupportInitialize)(this.flashPlayer)).EndInit();
			this.ResumeLayout(false);
		}
	}
}
