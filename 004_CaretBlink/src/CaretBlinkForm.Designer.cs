namespace CaretBlink
{
    partial class CaretBlinkForm
    {
        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.tabControl = new System.Windows.Forms.TabControl();
            this.keyboardTabPage = new System.Windows.Forms.TabPage();
            this.characterRepeatGroupBox = new System.Windows.Forms.GroupBox();
            this.repeatDelayPictureBox = new System.Windows.Forms.PictureBox();
            this.repeatDelayLabel = new System.Windows.Forms.Label();
            this.longDelayLabel = new System.Windows.Forms.Label();
            this.repeatDelayTrackBar = new System.Windows.Forms.TrackBar();
            this.shortDelayLabel = new System.Windows.Forms.Label();
            this.repeatRatePictureBox = new System.Windows.Forms.PictureBox();
            this.repeatRateLabel = new System.Windows.Forms.Label();
            this.slowRateLabel = new System.Windows.Forms.Label();
            this.repeatRateTrackBar = new System.Windows.Forms.TrackBar();
            this.fastRateLabel = new System.Windows.Forms.Label();
            this.testLabel = new System.Windows.Forms.Label();
            this.testTextBox = new System.Windows.Forms.TextBox();
            this.cursorBlinkGroupBox = new System.Windows.Forms.GroupBox();
            this.cursorPictureBox = new System.Windows.Forms.PictureBox();
            this.cursorBlinkLabel = new System.Windows.Forms.Label();
            this.fastBlinkLabel = new System.Windows.Forms.Label();
            this.cursorBlinkTrackBar = new System.Windows.Forms.TrackBar();
            this.noBlinkLabel = new System.Windows.Forms.Label();
            this.okButton = new System.Windows.Forms.Button();
            this.cancelButton = new System.Windows.Forms.Button();
            this.applyButton = new System.Windows.Forms.Button();
            this.toolTip = new System.Windows.Forms.ToolTip(this.components);
            this.blinkTimer = new System.Timers.Timer();
            this.tabControl.SuspendLayout();
            this.keyboardTabPage.SuspendLayout();
            this.characterRepeatGroupBox.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.repeatDelayTrackBar)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repeatRateTrackBar)).BeginInit();
            this.cursorBlinkGroupBox.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cursorBlinkTrackBar)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.blinkTimer)).BeginInit();
            this.SuspendLayout();
            // 
            // tabControl
            // 
            this.tabControl.Controls.Add(this.keyboardTabPage);
            this.tabControl.Location = new System.Drawing.Point(8, 8);
            this.tabControl.Name = "tabControl";
            this.tabControl.SelectedIndex = 0;
            this.tabControl.Size = new System.Drawing.Size(384, 360);
            this.tabControl.TabIndex = 0;
            // 
            // keyboardTabPage
            // 
            this.keyboardTabPage.Controls.Add(this.characterRepeatGroupBox);
            this.keyboardTabPage.Controls.Add(this.cursorBlinkGroupBox);
            this.keyboardTabPage.Location = new System.Drawing.Point(4, 22);
            this.keyboardTabPage.Name = "keyboardTabPage";
            this.keyboardTabPage.Size = new System.Drawing.Size(376, 334);
            this.keyboardTabPage.TabIndex = 0;
            this.keyboardTabPage.Text = "Speed";
            // 
            // characterRepeatGroupBox
            // 
            this.characterRepeatGroupBox.Controls.Add(this.repeatDelayPictureBox);
            this.characterRepeatGroupBox.Controls.Add(this.repeatDelayLabel);
            this.characterRepeatGroupBox.Controls.Add(this.longDelayLabel);
            this.characterRepeatGroupBox.Controls.Add(this.repeatDelayTrackBar);
            this.characterRepeatGroupBox.Controls.Add(this.shortDelayLabel);
            this.characterRepeatGroupBox.Controls.Add(this.repeatRatePictureBox);
            this.characterRepeatGroupBox.Controls.Add(this.repeatRateLabel);
            this.characterRepeatGroupBox.Controls.Add(this.slowRateLabel);
            this.characterRepeatGroupBox.Controls.Add(this.repeatRateTrackBar);
            this.characterRepeatGroupBox.Controls.Add(this.fastRateLabel);
            this.characterRepeatGroupBox.Controls.Add(this.testLabel);
            this.characterRepeatGroupBox.Controls.Add(this.testTextBox);
            this.characterRepeatGroupBox.Location = new System.Drawing.Point(8, 8);
            this.characterRepeatGroupBox.Name = "characterRepeatGroupBox";
            this.characterRepeatGroupBox.Size = new System.Drawing.Size(360, 216);
            this.characterRepeatGroupBox.TabIndex = 0;
            this.characterRepeatGroupBox.TabStop = false;
            this.characterRepeatGroupBox.Text = "Character repeat";
            // 
            // repeatDelayPictureBox
            // 
            this.repeatDelayPictureBox.Location = new System.Drawing.Point(12, 24);
            this.repeatDelayPictureBox.Name = "repeatDelayPictureBox";
            this.repeatDelayPictureBox.Size = new System.Drawing.Size(32, 32);
            this.repeatDelayPictureBox.TabStop = false;
            // 
            // repeatDelayLabel
            // 
            this.repeatDelayLabel.Location = new System.Drawing.Point(56, 20);
            this.repeatDelayLabel.Name = "repeatDelayLabel";
            this.repeatDelayLabel.Size = new System.Drawing.Size(120, 16);
            this.repeatDelayLabel.Text = "Repeat &delay:";
            // 
            // longDelayLabel
            // 
            this.longDelayLabel.Location = new System.Drawing.Point(56, 44);
            this.longDelayLabel.Name = "longDelayLabel";
            this.longDelayLabel.Size = new System.Drawing.Size(40, 16);
            this.longDelayLabel.Text = "Long";
            // 
            // repeatDelayTrackBar
            // 
            this.repeatDelayTrackBar.LargeChange = 1;
            this.repeatDelayTrackBar.Location = new System.Drawing.Point(96, 36);
            this.repeatDelayTrackBar.Maximum = 3;
            this.repeatDelayTrackBar.Name = "repeatDelayTrackBar";
            this.repeatDelayTrackBar.Size = new System.Drawing.Size(208, 45);
            this.repeatDelayTrackBar.TabIndex = 1;
            this.repeatDelayTrackBar.ValueChanged += new System.EventHandler(this.trackBar_ValueChanged);
            // 
            // shortDelayLabel
            // 
            this.shortDelayLabel.Location = new System.Drawing.Point(308, 44);
            this.shortDelayLabel.Name = "shortDelayLabel";
            this.shortDelayLabel.Size = new System.Drawing.Size(44, 16);
            this.shortDelayLabel.Text = "Short";
            // 
            // repeatRatePictureBox
            // 
            this.repeatRatePictureBox.Location = new System.Drawing.Point(12, 92);
            this.repeatRatePictureBox.Name = "repeatRatePictureBox";
            this.repeatRatePictureBox.Size = new System.Drawing.Size(32, 32);
            this.repeatRatePictureBox.TabStop = false;
            // 
            // repeatRateLabel
            // 
            this.repeatRateLabel.Location = new System.Drawing.Point(56, 88);
            this.repeatRateLabel.Name = "repeatRateLabel";
            this.repeatRateLabel.Size = new System.Drawing.Size(120, 16);
            this.repeatRateLabel.TabIndex = 1;
            this.repeatRateLabel.Text = "&Repeat rate:";
            // 
            // slowRateLabel
            // 
            this.slowRateLabel.Location = new System.Drawing.Point(56, 112);
            this.slowRateLabel.Name = "slowRateLabel";
            this.slowRateLabel.Size = new System.Drawing.Size(40, 16);
            this.slowRateLabel.Text = "Slow";
            // 
            // repeatRateTrackBar
            // 
            this.repeatRateTrackBar.Location = new System.Drawing.Point(96, 104);
            this.repeatRateTrackBar.Maximum = 31;
            this.repeatRateTrackBar.Name = "repeatRateTrackBar";
            this.repeatRateTrackBar.Size = new System.Drawing.Size(208, 45);
            this.repeatRateTrackBar.TabIndex = 2;
            this.repeatRateTrackBar.TickFrequency = 4;
            this.repeatRateTrackBar.ValueChanged += new System.EventHandler(this.trackBar_ValueChanged);
            // 
            // fastRateLabel
            // 
            this.fastRateLabel.Location = new System.Drawing.Point(308, 112);
            this.fastRateLabel.Name = "fastRateLabel";
            this.fastRateLabel.Size = new System.Drawing.Size(44, 16);
            this.fastRateLabel.Text = "Fast";
            // 
            // testLabel
            // 
            this.testLabel.Location = new System.Drawing.Point(12, 160);
            this.testLabel.Name = "testLabel";
            this.testLabel.Size = new System.Drawing.Size(336, 16);
            this.testLabel.TabIndex = 2;
            this.testLabel.Text = "Click here and hold down a key to &test repeat rate:";
            // 
            // testTextBox
            // 
            this.testTextBox.Location = new System.Drawing.Point(12, 180);
            this.testTextBox.Name = "testTextBox";
            this.testTextBox.Size = new System.Drawing.Size(336, 20);
            this.testTextBox.TabIndex = 3;
            this.toolTip.SetToolTip(this.testTextBox, "Hold down a key here to see the repeat delay and rate.");
            // 
            // cursorBlinkGroupBox
            // 
            this.cursorBlinkGroupBox.Controls.Add(this.cursorPictureBox);
            this.cursorBlinkGroupBox.Controls.Add(this.cursorBlinkLabel);
            this.cursorBlinkGroupBox.Controls.Add(this.fastBlinkLabel);
            this.cursorBlinkGroupBox.Controls.Add(this.cursorBlinkTrackBar);
            this.cursorBlinkGroupBox.Controls.Add(this.noBlinkLabel);
            this.cursorBlinkGroupBox.Location = new System.Drawing.Point(8, 232);
            this.cursorBlinkGroupBox.Name = "cursorBlinkGroupBox";
            this.cursorBlinkGroupBox.Size = new System.Drawing.Size(360, 92);
            this.cursorBlinkGroupBox.TabIndex = 1;
            this.cursorBlinkGroupBox.TabStop = false;
            this.cursorBlinkGroupBox.Text = "Cursor blink rate";
            // 
            // cursorPictureBox
            // 
            this.cursorPictureBox.BackColor = System.Drawing.Color.Black;
            this.cursorPictureBox.Location = new System.Drawing.Point(26, 40);
            this.cursorPictureBox.Name = "cursorPictureBox";
            this.cursorPictureBox.Size = new System.Drawing.Size(2, 20);
            this.cursorPictureBox.TabStop = false;
            // 
            // cursorBlinkLabel
            // 
            this.cursorBlinkLabel.Location = new System.Drawing.Point(56, 20);
            this.cursorBlinkLabel.Name = "cursorBlinkLabel";
            this.cursorBlinkLabel.Size = new System.Drawing.Size(240, 16);
            this.cursorBlinkLabel.Text = "Cursor &blink rate (milliseconds):";
            // 
            // fastBlinkLabel
            // 
            this.fastBlinkLabel.Location = new System.Drawing.Point(56, 52);
            this.fastBlinkLabel.Name = "fastBlinkLabel";
            this.fastBlinkLabel.Size = new System.Drawing.Size(40, 16);
            this.fastBlinkLabel.Text = "Fast";
            // 
            // cursorBlinkTrackBar
            // 
            this.cursorBlinkTrackBar.LargeChange = 100;
            this.cursorBlinkTrackBar.Location = new System.Drawing.Point(96, 44);
            this.cursorBlinkTrackBar.Maximum = 1200;
            this.cursorBlinkTrackBar.Minimum = 200;
            this.cursorBlinkTrackBar.Name = "cursorBlinkTrackBar";
            this.cursorBlinkTrackBar.Size = new System.Drawing.Size(208, 45);
            this.cursorBlinkTrackBar.SmallChange = 50;
            this.cursorBlinkTrackBar.TabIndex = 4;
            this.cursorBlinkTrackBar.TickFrequency = 100;
            this.cursorBlinkTrackBar.Value = 530;
            this.cursorBlinkTrackBar.ValueChanged += new System.EventHandler(this.cursorBlinkTrackBar_ValueChanged);
            // 
            // noBlinkLabel
            // 
            this.noBlinkLabel.Location = new System.Drawing.Point(308, 52);
            this.noBlinkLabel.Name = "noBlinkLabel";
            this.noBlinkLabel.Size = new System.Drawing.Size(44, 16);
            this.noBlinkLabel.Text = "Slow";
            // 
            // okButton
            // 
            this.okButton.Location = new System.Drawing.Point(152, 376);
            this.okButton.Name = "okButton";
            this.okButton.Size = new System.Drawing.Size(75, 23);
            this.okButton.TabIndex = 5;
            this.okButton.Text = "OK";
            this.okButton.Click += new System.EventHandler(this.okButton_Click);
            // 
            // cancelButton
            // 
            this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.cancelButton.Location = new System.Drawing.Point(234, 376);
            this.cancelButton.Name = "cancelButton";
            this.cancelButton.Size = new System.Drawing.Size(75, 23);
            this.cancelButton.TabIndex = 6;
            this.cancelButton.Text = "Cancel";
            this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
            // 
            // applyButton
            // 
            this.applyButton.Enabled = false;
            this.applyButton.Location = new System.Drawing.Point(316, 376);
            this.applyButton.Name = "applyButton";
            this.applyButton.Size = new System.Drawing.Size(75, 23);
            this.applyButton.TabIndex = 7;
            this.applyButton.Text = "&Apply";
            this.applyButton.Click += new System.EventHandler(this.applyButton_Click);
            // 
            // blinkTimer
            // 
            this.blinkTimer.Interval = 530;
            this.blinkTimer.SynchronizingObject = this;
            this.blinkTimer.Elapsed += new System.Timers.ElapsedEventHandler(this.blinkTimer_Elapsed);
            // 
            // CaretBlinkForm
            // 
            this.AcceptButton = this.okButton;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.CancelButton = this.cancelButton;
            this.ClientSize = new System.Drawing.Size(399, 408);
            this.Controls.Add(this.tabControl);
            this.Controls.Add(this.okButton);
            this.Controls.Add(this.cancelButton);
            this.Controls.Add(this.applyButton);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "CaretBlinkForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Keyboard Properties";
            this.Load += new System.EventHandler(this.CaretBlinkForm_Load);
            this.tabControl.ResumeLayout(false);
            this.keyboardTabPage.ResumeLayout(false);
            this.characterRepeatGroupBox.ResumeLayout(false);
            this.characterRepeatGroupBox.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.repeatDelayTrackBar)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repeatRateTrackBar)).EndInit();
            this.cursorBlinkGroupBox.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.cursorBlinkTrackBar)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.blinkTimer)).EndInit();
            this.ResumeLayout(false);
        }
        #endregion
    }
}
