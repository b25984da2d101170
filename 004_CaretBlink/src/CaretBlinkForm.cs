/*
 * A Windows Forms dialog loads the keyboard repeat delay, the repeat rate and the caret blink time
 * from the system into three sliders. A timer flips a cursor picture at the blink slider's
 * interval to preview the blink speed. Any slider change turns Apply on. Apply and OK write only
 * the delay and the rate back through SystemParametersInfo; Cancel closes without writing.
 */
using System.ComponentModel;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.IO.Ports;

namespace CaretBlink
{
    public partial class CaretBlinkForm : Form
    {
        #region Controls
        private System.Windows.Forms.TabControl tabControl;
        private System.Windows.Forms.TabPage keyboardTabPage;
        private System.Windows.Forms.GroupBox characterRepeatGroupBox;
        private System.Windows.Forms.Button okButton;
        private System.Windows.Forms.Button cancelButton;
        private System.Windows.Forms.Button applyButton;
        private System.Windows.Forms.PictureBox repeatDelayPictureBox;
        private System.Windows.Forms.Label repeatDelayLabel;
        private System.Windows.Forms.Label longDelayLabel;
        private System.Windows.Forms.Label shortDelayLabel;
        private System.Windows.Forms.TrackBar repeatDelayTrackBar;
        private System.Windows.Forms.TrackBar repeatRateTrackBar;
        private System.Windows.Forms.Label repeatRateLabel;
        private System.Windows.Forms.Label slowRateLabel;
        private System.Windows.Forms.Label fastRateLabel;
        private System.Windows.Forms.PictureBox repeatRatePictureBox;
        private System.Windows.Forms.Label testLabel;
        private System.Windows.Forms.TextBox testTextBox;
        private System.Windows.Forms.GroupBox cursorBlinkGroupBox;
        private System.Windows.Forms.TrackBar cursorBlinkTrackBar;
        private System.Windows.Forms.Label noBlinkLabel;
        private System.Windows.Forms.Label fastBlinkLabel;
        private System.Windows.Forms.PictureBox cursorPictureBox;
        private System.Timers.Timer blinkTimer;
        private System.Windows.Forms.ToolTip toolTip;
        private System.Windows.Forms.Label cursorBlinkLabel;
        private System.ComponentModel.IContainer components;
        #endregion

        #region Members
        short m_wMinSpeed = 0;
        short m_wMaxSpeed = 0;
        #endregion

        #region Constants
        #region Parameters
        /// <summary>
        /// GET actions fill the ref argument with the current value, while SET actions take the new
        /// value in the second argument.
        /// </summary>
        private const uint SPI_GETKEYBOARDSPEED = 10;
        private const uint SPI_SETKEYBOARDSPEED = 11;
        private const uint SPI_GETKEYBOARDDELAY = 22;
        private const uint SPI_SETKEYBOARDDELAY = 23;
        #endregion

        #region Setting Attributes
        /// <summary>
        /// Broadcasts a settings-change notification so other windows pick up the new value.
        /// </summary>
        private const int SPIF_SENDCHANGE = 0x2;
        /// <summary>
        /// Passed with SPIF_SENDCHANGE so that the setting is also written to the user profile and
        /// stays after the user logs off.
        /// </summary>
        private const int SPIF_UPDATEINIFILE = 0x1;
        #endregion
        #endregion

        #region DLLImports
        /// <summary>
        /// This overload reads a setting into the ref argument.
        /// </summary>
        [DllImport("user32.dll", SetLastError = true)]
        static extern bool SystemParametersInfo(uint uiAction, short iSpeed, ref int lpvParam, uint uiWinIni);

        /// <summary>
        /// This overload writes a setting; the last-but-one argument is passed as 0 because the
        /// value travels in the second argument.
        /// </summary>
        [DllImport("user32.dll", SetLastError = true)]
        static extern bool SystemParametersInfo(uint uiAction, short iSpeed, int lpvParam, uint uiWinIni);

        /// <summary>
        /// Returns the caret blink interval in milliseconds.
        /// </summary>
        [DllImport("user32.dll", SetLastError = true)]
        static extern uint GetCaretBlinkTime();
        #endregion

        #region Constructors and Destructors
        public CaretBlinkForm()
        {
            Application.EnableVisualStyles();
            InitializeComponent();
        }
        #endregion

        #region Handlers
        private void CaretBlinkForm_Load(object sender, System.EventArgs e)
        {
            int delay = 0;
            int speed = 0;
            SystemParametersInfo(SPI_GETKEYBOARDDELAY, 0, ref delay, 0);
            SystemParametersInfo(SPI_GETKEYBOARDSPEED, 0, ref speed, 0);
            // The delay slider is inverted. If Maximum were 3, a system delay of 1 would place the
            // slider at 2. ApplySettings undoes this with the same subtraction.
            repeatDelayTrackBar.Value = repeatDelayTrackBar.Maximum - delay;
            repeatRateTrackBar.Value = speed;
            // The blink time in milliseconds becomes the slider value, so it must lie within the
            // slider's Minimum and Maximum or TrackBar throws.
            cursorBlinkTrackBar.Value = (int)GetCaretBlinkTime();
            // The interval was already set by cursorBlinkTrackBar_ValueChanged when the value
            // above was assigned.
            blinkTimer.Enabled = true;
            // Setting the sliders above raises ValueChanged, which turns Apply on.
            applyButton.Enabled = false;
        }

        /// <summary>
        /// Marks unsaved changes; Apply stays enabled until applyButton_Click writes them.
        /// </summary>
        private void trackBar_ValueChanged(object sender, System.EventArgs e)
        {
            applyButton.Enabled = true;
        }

        private void cursorBlinkTrackBar_ValueChanged(object sender, System.EventArgs e)
        {
            // System.Timers.Timer rejects an interval of zero or less with an ArgumentException,
            // so the slider's lowest value matters here.
            blinkTimer.Interval = cursorBlinkTrackBar.Value;
            applyButton.Enabled = true;
        }

        private void blinkTimer_Elapsed(object sender, System.Timers.ElapsedEventArgs e)
        {
            // Each tick flips visibility, so the picture is shown for one interval and hidden for
            // the next.
            cursorPictureBox.Visible = !cursorPictureBox.Visible;
        }

        private void ApplySettings()
        {
            // Both calls persist the setting to the profile and broadcast it. The blink slider is
            // not written here.
            SystemParametersInfo(SPI_SETKEYBOARDDELAY, (short)(repeatDelayTrackBar.Maximum - repeatDelayTrackBar.Value), 0, SPIF_UPDATEINIFILE | SPIF_SENDCHANGE);
            SystemParametersInfo(SPI_SETKEYBOARDSPEED, (short)repeatRateTrackBar.Value, 0, SPIF_UPDATEINIFILE | SPIF_SENDCHANGE);
        }

        private void okButton_Click(object sender, System.EventArgs e)
        {
            ApplySettings();
            Close();
        }

        private void cancelButton_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        private void applyButton_Click(object sender, System.EventArgs e)
        {
            ApplySettings();
            // Disabled only after writing, so an enabled Apply always means there are unwritten
            // slider changes.
            applyButton.Enabled = false;
        }
        #endregion

        #region Protected
        protected override void Dispose(bool disposing)
        {
            // The components container is present only when the designer created components that
            // need disposing.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion
    }
}
