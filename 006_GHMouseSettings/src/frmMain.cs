/*
 * Shows a fixed-size mouse properties dialog in which only the pointer speed slider and the
 * buttons respond; the other settings are created disabled. Main builds the form only when the
 * first argument equals an expected token, and otherwise shows an error and exits. On load the
 * system mouse speed is read through SystemParametersInfo and shown at half scale on the slider.
 * Moving the slider enables Apply, and Apply or OK writes the slider value times two back to the
 * system. Help requests attach a tooltip to the control, and it is removed when the pointer
 * leaves.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace GHMouseSettings
{
	/// <summary>
	/// Summary description for frmMain.
	/// </summary>
	public class frmMain : System.Windows.Forms.Form
	{
		private System.Windows.Forms.TabPage tpPOptions;
        private System.Windows.Forms.Label label1;
		private System.Windows.Forms.GroupBox gbVisibility;
		private System.Windows.Forms.CheckBox cbLocation;
		private System.Windows.Forms.PictureBox pbLocation;
		private System.Windows.Forms.CheckBox cbHide;
		private System.Windows.Forms.PictureBox pbHide;
		private System.Windows.Forms.Label lblLong;
		private System.Windows.Forms.Label lblShort;
		/// <summary>
		/// Disabled with no handlers, so its maximum and value of 6 only affect how it is drawn.
		/// </summary>
		private System.Windows.Forms.TrackBar trackBar1;
		private System.Windows.Forms.PictureBox pbTrails;
		private System.Windows.Forms.CheckBox cbTrails;
		private System.Windows.Forms.GroupBox gbSnapTo;
		private System.Windows.Forms.CheckBox cbSnapTo;
		private System.Windows.Forms.PictureBox pictureBox1;
		private System.Windows.Forms.GroupBox gbMotion;
		private System.Windows.Forms.TrackBar tbPointerSpeed;
		private System.Windows.Forms.CheckBox cbPrecision;
		private System.Windows.Forms.Label lblFast;
		private System.Windows.Forms.Label lblSlow;
		private System.Windows.Forms.Label lblPointerSpeed;
		private System.Windows.Forms.PictureBox pbMotion;
		private System.Windows.Forms.Button btnOK;
		private System.Windows.Forms.Button btnCancel;
		/// <summary>
		/// Its Enabled state marks an unsaved slider change, and btnOK_Click checks it before
		/// writing.
		/// </summary>
		private System.Windows.Forms.Button btnApply;
		private System.Windows.Forms.TabControl tbMain;
		/// <summary>
		/// Near-zero delays and a 60 second pop-up time make a help tip appear at once and stay up.
		/// </summary>
		private System.Windows.Forms.ToolTip ttHelpProvider;

		// system liberary functions used.
		[DllImport("user32.dll", EntryPoint="SystemParametersInfo", SetLastError=true)] 
		static extern bool GetSystemParametersInfo(uint uiAction, uint uiParam, ref int pvParam, uint fWinIni); 

		/// <summary>
		/// For the set action the speed itself goes in pvParam, so it is passed by value rather
		/// than by reference.
		/// </summary>
		[DllImport("user32.dll", EntryPoint="SystemParametersInfo", SetLastError=true)] 
		[return: MarshalAs(UnmanagedType.Bool)] 
		private static extern bool SetSystemParametersInfo
			(System.UInt32 uiAction, System.UInt32 uiParam, Int32 pvParam, System.UInt32 fWinIni);
		
		// system constants for mouse information; used as passed paramiters.
		private const uint SPI_GETMOUSESPEED = 0x0070; 
		private const uint SPI_SETMOUSESPEED = 0x0071; 
		/// <summary>
		/// Combined with SPIF_UPDATEINIFILE in SetMouseSpeed (0x0001 | 0x0002 = 3), so the change
		/// is also announced to running programs.
		/// </summary>
		private const int SPIF_SENDWININICHANGE = 0x0002;
		/// <summary>
		/// Writes the new speed to the user profile, so it stays after the user logs off.
		/// </summary>
		private const int SPIF_UPDATEINIFILE = 0x0001;
			
		// this holds instances of controls created at design time and is used to clear resources.
		private System.ComponentModel.IContainer components;

		// main program constructor
		public frmMain()
		{
			// Runs before any control or window of this form is created, and before
			// Application.Run shows it.
			Application.EnableVisualStyles();
			InitializeComponent();
		}

        // clearns up system resources
		protected override void Dispose( bool disposing )
		{
			// disposing is true only on an explicit Dispose, so the container and its tooltip are
			// released only then.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmMain));
            this.tbMain = new System.Windows.Forms.TabControl();
            this.tpPOptions = new System.Windows.Forms.TabPage();
            this.label1 = new System.Windows.Forms.Label();
            this.gbVisibility = new System.Windows.Forms.GroupBox();
            this.cbLocation = new System.Windows.Forms.CheckBox();
            this.pbLocation = new System.Windows.Forms.PictureBox();
            this.cbHide = new System.Windows.Forms.CheckBox();
            this.pbHide = new System.Windows.Forms.PictureBox();
            this.lblLong = new System.Windows.Forms.Label();
            this.lblShort = new System.Windows.Forms.Label();
            this.trackBar1 = new System.Windows.Forms.TrackBar();
            this.pbTrails = new System.Windows.Forms.PictureBox();
            this.cbTrails = new System.Windows.Forms.CheckBox();
            this.gbSnapTo = new System.Windows.Forms.GroupBox();
            this.cbSnapTo = new System.Windows.Forms.CheckBox();
            this.pictureBox1 = new System.Windows.Forms.PictureBox();
            this.gbMotion = new System.Windows.Forms.GroupBox();
            this.tbPointerSpeed = new System.Windows.Forms.TrackBar();
            this.cbPrecision = new System.Windows.Forms.CheckBox();
            this.lblFast = new System.Windows.Forms.Label();
            this.lblSlow = new System.Windows.Forms.Label();
            this.lblPointerSpeed = new System.Windows.Forms.Label();
            this.pbMotion = new System.Windows.Forms.PictureBox();
            this.btnOK = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnApply = new System.Windows.Forms.Button();
            this.ttHelpProvider = new System.Windows.Forms.ToolTip(this.components);
            this.tbMain.SuspendLayout();
            this.tpPOptions.SuspendLayout();
            this.gbVisibility.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.trackBar1)).BeginInit();
            this.gbSnapTo.SuspendLayout();
            this.gbMotion.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tbPointerSpeed)).BeginInit();
            this.SuspendLayout();
            // tbMain
            // 
            this.tbMain.Controls.Add(this.tpPOptions);
            this.tbMain.Location = new System.Drawing.Point(8, 8);
            this.tbMain.Name = "tbMain";
            this.tbMain.SelectedIndex = 0;
            this.tbMain.Size = new System.Drawing.Size(384, 424);
            this.tbMain.TabIndex = 1;
            // 
            // tpPOptions
            // 
            this.tpPOptions.BackColor = System.Drawing.SystemColors.Control;
            this.tpPOptions.Controls.Add(this.label1);
            this.tpPOptions.Controls.Add(this.gbVisibility);
            this.tpPOptions.Controls.Add(this.gbSnapTo);
            this.tpPOptions.Controls.Add(this.gbMotion);
            this.tpPOptions.Location = new System.Drawing.Point(4, 22);
            this.tpPOptions.Name = "tpPOptions";
            this.tpPOptions.Size = new System.Drawing.Size(376, 398);
            this.tpPOptions.TabIndex = 0;
            this.tpPOptions.Text = "Pointer Options";
            // 
            // label1
            // 
            this.label1.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.label1.Location = new System.Drawing.Point(12, 361);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(352, 32);
            this.label1.TabIndex = 3;
            this.label1.Text = "Note: PellaNoClient® is currently locked. To access other properties you must " +
                "unlock the PellaNoClient®.";
            // 
            // gbVisibility
            // 
            this.gbVisibility.Controls.Add(this.cbLocation);
            this.gbVisibility.Controls.Add(this.pbLocation);
            this.gbVisibility.Controls.Add(this.cbHide);
            this.gbVisibility.Controls.Add(this.pbHide);
            this.gbVisibility.Controls.Add(this.lblLong);
            this.gbVisibility.Controls.Add(this.lblShort);
            this.gbVisibility.Controls.Add(this.trackBar1);
            this.gbVisibility.Controls.Add(this.pbTrails);
            this.gbVisibility.Controls.Add(this.cbTrails);
            this.gbVisibility.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.gbVisibility.Location = new System.Drawing.Point(12, 192);
            this.gbVisibility.Name = "gbVisibility";
            this.gbVisibility.Size = new System.Drawing.Size(356, 160);
            this.gbVisibility.TabIndex = 2;
            this.gbVisibility.TabStop = false;
            this.gbVisibility.Text = "Visibility";
            // 
            // cbLocation
            // 
            this.cbLocation.Enabled = false;
            this.cbLocation.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.cbLocation.Location = new System.Drawing.Point(56, 128);
            this.cbLocation.Name = "cbLocation";
            this.cbLocation.Size = new System.Drawing.Size(288, 24);
            this.cbLocation.TabIndex = 14;
            this.cbLocation.Text = "&Show location of pointer when I press CTRL key";
            // 
            // pbLocation
            // 
            this.pbLocation.Image = ((System.Drawing.Image)(resources.GetObject("pbLocation.Image")));
            this.pbLocation.Location = new System.Drawing.Point(8, 120);
            this.pbLocation.Name = "pbLocation";
            this.pbLocation.Size = new System.Drawing.Size(32, 32);
            this.pbLocation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbLocation.TabIndex = 13;
            this.pbLocation.TabStop = false;
            // 
            // cbHide
            // 
            this.cbHide.Enabled = false;
            this.cbHide.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.cbHide.Location = new System.Drawing.Point(56, 88);
            this.cbHide.Name = "cbHide";
            this.cbHide.Size = new System.Drawing.Size(184, 24);
            this.cbHide.TabIndex = 12;
            this.cbHide.Text = "&Hide pointer while typing";
            // 
            // pbHide
            // 
            this.pbHide.Image = ((System.Drawing.Image)(resources.GetObject("pbHide.Image")));
            this.pbHide.Location = new System.Drawing.Point(8, 80);
            this.pbHide.Name = "pbHide";
            this.pbHide.Size = new System.Drawing.Size(32, 32);
            this.pbHide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbHide.TabIndex = 11;
            this.pbHide.TabStop = false;
            // 
            // lblLong
            // 
            this.lblLong.AutoSize = true;
            this.lblLong.Enabled = false;
            this.lblLong.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.lblLong.Location = new System.Drawing.Point(229, 51);
            this.lblLong.Name = "lblLong";
            this.lblLong.Size = new System.Drawing.Size(29, 16);
            this.lblLong.TabIndex = 10;
            this.lblLong.Text = "Long";
            // 
            // lblShort
            // 
            this.lblShort.AutoSize = true;
            this.lblShort.Enabled = false;
            this.lblShort.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.lblShort.Location = new System.Drawing.Point(56, 51);
            this.lblShort.Name = "lblShort";
            this.lblShort.Size = new System.Drawing.Size(31, 16);
            this.lblShort.TabIndex = 9;
            this.lblShort.Text = "Short";
            // 
            // trackBar1
            // 
            this.trackBar1.Enabled = false;
            this.trackBar1.Location = new System.Drawing.Point(90, 43);
            this.trackBar1.Maximum = 6;
            this.trackBar1.Name = "trackBar1";
            this.trackBar1.Size = new System.Drawing.Size(142, 45);
            this.trackBar1.TabIndex = 8;
            this.trackBar1.Value = 6;
            // 
            // pbTrails
            // 
            this.pbTrails.Image = ((System.Drawing.Image)(resources.GetObject("pbTrails.Image")));
            this.pbTrails.Location = new System.Drawing.Point(8, 19);
            this.pbTrails.Name = "pbTrails";
            this.pbTrails.Size = new System.Drawing.Size(32, 32);
            this.pbTrails.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbTrails.TabIndex = 7;
            this.pbTrails.TabStop = false;
            // 
            // cbTrails
            // 
            this.cbTrails.Enabled = false;
            this.cbTrails.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.cbTrails.Location = new System.Drawing.Point(56, 21);
            this.cbTrails.Name = "cbTrails";
            this.cbTrails.Size = new System.Drawing.Size(184, 24);
            this.cbTrails.TabIndex = 6;
            this.cbTrails.Text = "&Display pointer trails";
            // 
            // gbSnapTo
            // 
            this.gbSnapTo.Controls.Add(this.cbSnapTo);
            this.gbSnapTo.Controls.Add(this.pictureBox1);
            this.gbSnapTo.Enabled = false;
            this.gbSnapTo.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.gbSnapTo.Location = new System.Drawing.Point(12, 123);
            this.gbSnapTo.Name = "gbSnapTo";
            this.gbSnapTo.Size = new System.Drawing.Size(356, 61);
            this.gbSnapTo.TabIndex = 1;
            this.gbSnapTo.TabStop = false;
            this.gbSnapTo.Text = "Snap To";
            // 
            // cbSnapTo
            // 
            this.cbSnapTo.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.cbSnapTo.Location = new System.Drawing.Point(56, 7);
            this.cbSnapTo.Name = "cbSnapTo";
            this.cbSnapTo.Size = new System.Drawing.Size(296, 43);
            this.cbSnapTo.TabIndex = 2;
            this.cbSnapTo.Text = "A&utomatically move pointer to the default button in a dialog box";
            this.cbSnapTo.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            // 
            // pictureBox1
            // 
            this.pictureBox1.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox1.Image")));
            this.pictureBox1.Location = new System.Drawing.Point(8, 20);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new System.Drawing.Size(32, 32);
            this.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pictureBox1.TabIndex = 1;
            this.pictureBox1.TabStop = false;
            // 
            // gbMotion
            // 
            this.gbMotion.Controls.Add(this.tbPointerSpeed);
            this.gbMotion.Controls.Add(this.cbPrecision);
            this.gbMotion.Controls.Add(this.lblFast);
            this.gbMotion.Controls.Add(this.lblSlow);
            this.gbMotion.Controls.Add(this.lblPointerSpeed);
            this.gbMotion.Controls.Add(this.pbMotion);
            this.gbMotion.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.gbMotion.Location = new System.Drawing.Point(12, 11);
            this.gbMotion.Name = "gbMotion";
            this.gbMotion.Size = new System.Drawing.Size(356, 104);
            this.gbMotion.TabIndex = 0;
            this.gbMotion.TabStop = false;
            this.gbMotion.Text = "Motion";
            // 
            // tbPointerSpeed
            // 
            this.tbPointerSpeed.Location = new System.Drawing.Point(85, 40);
            this.tbPointerSpeed.Name = "tbPointerSpeed";
            this.tbPointerSpeed.Size = new System.Drawing.Size(142, 45);
            this.tbPointerSpeed.TabIndex = 2;
            this.tbPointerSpeed.Value = 5;
            this.tbPointerSpeed.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.Motion_HelpRequested);
            this.tbPointerSpeed.ValueChanged += new System.EventHandler(this.tbPointerSpeed_ValueChanged);
            this.tbPointerSpeed.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // cbPrecision
            // 
            this.cbPrecision.Checked = true;
            this.cbPrecision.CheckState = System.Windows.Forms.CheckState.Checked;
            this.cbPrecision.Enabled = false;
            this.cbPrecision.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.cbPrecision.Location = new System.Drawing.Point(56, 76);
            this.cbPrecision.Name = "cbPrecision";
            this.cbPrecision.Size = new System.Drawing.Size(184, 24);
            this.cbPrecision.TabIndex = 5;
            this.cbPrecision.Text = "&Enhance pointer precision";
            // 
            // lblFast
            // 
            this.lblFast.AutoSize = true;
            this.lblFast.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.lblFast.Location = new System.Drawing.Point(227, 46);
            this.lblFast.Name = "lblFast";
            this.lblFast.Size = new System.Drawing.Size(26, 16);
            this.lblFast.TabIndex = 4;
            this.lblFast.Text = "Fast";
            this.lblFast.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.Motion_HelpRequested);
            this.lblFast.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // lblSlow
            // 
            this.lblSlow.AutoSize = true;
            this.lblSlow.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.lblSlow.Location = new System.Drawing.Point(58, 46);
            this.lblSlow.Name = "lblSlow";
            this.lblSlow.Size = new System.Drawing.Size(29, 16);
            this.lblSlow.TabIndex = 3;
            this.lblSlow.Text = "Slow";
            this.lblSlow.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.Motion_HelpRequested);
            this.lblSlow.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // lblPointerSpeed
            // 
            this.lblPointerSpeed.AutoSize = true;
            this.lblPointerSpeed.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.lblPointerSpeed.Location = new System.Drawing.Point(56, 24);
            this.lblPointerSpeed.Name = "lblPointerSpeed";
            this.lblPointerSpeed.Size = new System.Drawing.Size(120, 16);
            this.lblPointerSpeed.TabIndex = 1;
            this.lblPointerSpeed.Text = "Sele&ct a pointer speed:";
            this.lblPointerSpeed.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.Motion_HelpRequested);
            this.lblPointerSpeed.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // pbMotion
            // 
            this.pbMotion.Image = ((System.Drawing.Image)(resources.GetObject("pbMotion.Image")));
            this.pbMotion.Location = new System.Drawing.Point(8, 18);
            this.pbMotion.Name = "pbMotion";
            this.pbMotion.Size = new System.Drawing.Size(32, 32);
            this.pbMotion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            this.pbMotion.TabIndex = 0;
            this.pbMotion.TabStop = false;
            // 
            // btnOK
            // 
            this.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
            this.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.btnOK.Location = new System.Drawing.Point(151, 442);
            this.btnOK.Name = "btnOK";
            this.btnOK.TabIndex = 4;
            this.btnOK.Text = "OK";
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            this.btnOK.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.btnOK_HelpRequested);
            this.btnOK.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // btnCancel
            // 
            this.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.btnCancel.Location = new System.Drawing.Point(232, 442);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.TabIndex = 5;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            this.btnCancel.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.btnCancel_HelpRequested);
            this.btnCancel.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // btnApply
            // 
            this.btnApply.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
            this.btnApply.Enabled = false;
            this.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.btnApply.Location = new System.Drawing.Point(314, 442);
            this.btnApply.Name = "btnApply";
            this.btnApply.TabIndex = 6;
            this.btnApply.Text = "&Apply";
            this.btnApply.Click += new System.EventHandler(this.btnApply_Click);
            this.btnApply.HelpRequested += new System.Windows.Forms.HelpEventHandler(this.btnApply_HelpRequested);
            this.btnApply.MouseLeave += new System.EventHandler(this.Control_MouseLeave);
            // 
            // ttHelpProvider
            // 
            this.ttHelpProvider.AutomaticDelay = 1;
            this.ttHelpProvider.AutoPopDelay = 60000;
            this.ttHelpProvider.InitialDelay = 1;
            this.ttHelpProvider.ReshowDelay = 0;
            // 
            // frmMain
            // 
            this.AcceptButton = this.btnOK;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(399, 472);
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnApply);
            this.Controls.Add(this.tbMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.HelpButton = true;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Talvoza Studio® Mouse Properties";
            this.Load += new System.EventHandler(this.frmMain_Load);
            this.tbMain.ResumeLayout(false);
            this.tpPOptions.ResumeLayout(false);
            this.gbVisibility.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.trackBar1)).EndInit();
            this.gbSnapTo.ResumeLayout(false);
            this.gbMotion.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tbPointerSpeed)).EndInit();
            this.ResumeLayout(false);

        }
		#endregion

		// main entry into program.
		[STAThread]
		static void Main(string[] args)
		{
		
			// check to see if our password was sent (file was invoked by GHM).
			if(args.Length <= 0 || args[0] != "XXXXX-XXXXX-XXXXX-XXXXX-XXXXX")
			{
				// Reached on no arguments or a mismatch, before the form is ever constructed.
				MessageBox.Show("This program must be run by PellaNoClient and can not be started directly by Windows.", "Talvoza Studio® Mouse Settings", MessageBoxButtons.OK, MessageBoxIcon.Error);
				return;
			}

			// run the program if everything is OK.
			Application.Run(new frmMain());
		}
		
		// reads mouse speed from machine
		public int GetMouseSpeed()
		{
			// Passed by reference, so SystemParametersInfo writes the current speed into it.
			int theSpeed = 0;    								// mouse speed var

			// CAPTURE: lpMouseSpeed   (SPI_GETMOUSESPEED - constant)
			if ( !GetSystemParametersInfo(SPI_GETMOUSESPEED, 0, ref theSpeed, 0) )
				throw new SystemException("Can not retrieve mouse speed.");
		
			return theSpeed;
		}

		// sets the machine mouse speed
		public void SetMouseSpeed(int m_MSpeed)
		{

			//if mouse speed is not valid, reset it to the min or max
			if (m_MSpeed < 1)
				m_MSpeed = 1;

			// Example: a slider at 10 sends 20 and passes unchanged, while a value of 25 would be
			// cut to 20.
			if (m_MSpeed > 20)
				m_MSpeed = 20;

			// NEW INFO: lpMouseSpeed   holding new mouse speed
			if (!SetSystemParametersInfo(SPI_SETMOUSESPEED, 0, m_MSpeed, SPIF_UPDATEINIFILE | SPIF_SENDWININICHANGE))
				throw new SystemException(Marshal.GetLastWin32Error().ToString());
		}

		// saves the mouse speed and closes the program
		private void btnOK_Click(object sender, System.EventArgs e)
		{
			// Only a change not yet applied is saved. Slider 0 doubles to 0 and is raised to 1 in
			// SetMouseSpeed. If the call throws, Close is never reached and the dialog stays open.
			if (btnApply.Enabled) SetMouseSpeed(tbPointerSpeed.Value * 2);
			this.Close();
		}

		// closes the program no matter if something was saved or not.
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Nothing is written here, so a slider change that was never applied is dropped. As
			// the form's CancelButton, Escape also runs this handler.
			this.Close();
		}

		// saves the mouse speed but keeps the program open still.
		private void btnApply_Click(object sender, System.EventArgs e)
		{
			// If this throws, the next line is skipped, Apply stays enabled and OK will try the
			// write again.
			SetMouseSpeed(tbPointerSpeed.Value * 2);
			btnApply.Enabled = false;
		}

		// readies the apply button for use.
		private void tbPointerSpeed_ValueChanged(object sender, System.EventArgs e)
		{
			// Setting Value in code also raises this event, including the assignment in
			// frmMain_Load.
			btnApply.Enabled = true;
		}

		// loads the form stuff
		private void frmMain_Load(object sender, System.EventArgs e)
		{	
			// The slider keeps its default range of 0 to 10 and holds half the system speed, which
			// runs 1 to 20. Integer division drops odd values: a speed of 15 shows as 7, and is
			// saved back as 14 only once the slider has moved.
			tbPointerSpeed.Value = GetMouseSpeed() / 2;
			// Undoes the enabling caused by the Value assignment above, so Apply starts disabled
			// until the user moves the slider.
			btnApply.Enabled = false;
		}

		// create tooltip for motion help.
		private void Motion_HelpRequested(object sender, System.Windows.Forms.HelpEventArgs hlpevent)
		{
			// The cast holds because this handler is only attached to controls.
			Control cc = (System.Windows.Forms.Control)sender;
			// Clears any earlier tip so only one help text is registered at a time.
			ttHelpProvider.RemoveAll();
			ttHelpProvider.SetToolTip(cc, "Adjust the distance hat the pointer moves respective to\nthe distance that the mouse or trackball moves. For example, to\nmove your pointer accross the width of your screen, you need to\nmove your device further when the slide bar is set to SLOW\nthan when it is set to FAST.");
		}

		// create tooltip for the OK button
		private void btnOK_HelpRequested(object sender, System.Windows.Forms.HelpEventArgs hlpevent)
		{
			Control cc = (System.Windows.Forms.Control)sender;
			ttHelpProvider.RemoveAll();
			ttHelpProvider.SetToolTip(cc, "Closes the dialog box and saves any changes you\nhave made.");
		}

		// create tooltip for the Cancel button
		private void btnCancel_HelpRequested(object sender, System.Windows.Forms.HelpEventArgs hlpevent)
		{
			Control cc = (System.Windows.Forms.Control)sender;
			ttHelpProvider.RemoveAll();
			ttHelpProvider.SetToolTip(cc, "Closes the dialog box without saving any changes you have\nmade.");
		}

		// create tooltip for the apply button.
		private void btnApply_HelpRequested(object sender, System.Windows.Forms.HelpEventArgs hlpevent)
		{
			Control cc = (System.Windows.Forms.Control)sender;
			ttHelpProvider.RemoveAll();
			ttHelpProvider.SetToolTip(cc, "Saves all changes you have made without closing the\ndialog box.");
		}

		// clear the tooltips when the mouse leaves the control
		private void Control_MouseLeave(object sender, System.EventArgs e)
		{
			// Attached to the slider, its labels and the three buttons, so a help tip shows only
			// while the pointer stays on that control.
			ttHelpProvider.RemoveAll();
		}

	}
}
