using System;
using System.Windows.Forms;
using GHMouseSettings;
using Xunit;

namespace GameHouse.Tests
{
	public class MouseSettingsTests
	{
		private readonly frmMain form;

		public MouseSettingsTests()
		{
			Harness.FreshHome();
			form = new frmMain();
		}

		[Fact]
		public void SetMouseSpeedReachesTheSystemAndIsClampedAtBothEnds()
		{
			Assert.Equal(10, form.GetMouseSpeed());
			form.SetMouseSpeed(13);
			Assert.Equal(13, form.GetMouseSpeed());
			form.SetMouseSpeed(0);
			Assert.Equal(1, form.GetMouseSpeed());
			form.SetMouseSpeed(25);
			Assert.Equal(20, form.GetMouseSpeed());
		}

		[Fact]
		public void LoadShowsHalfTheSpeedWithApplyOff()
		{
			form.SetMouseSpeed(15);
			Harness.Call(form, "frmMain_Load", form, EventArgs.Empty);
			Assert.Equal(7, Harness.Field<TrackBar>(form, "tbPointerSpeed").Value);
			Assert.False(Harness.Field<Button>(form, "btnApply").Enabled);
		}

		[Fact]
		public void MovingTheSliderTurnsApplyOnAndApplySetsTwiceTheSlider()
		{
			Harness.Call(form, "frmMain_Load", form, EventArgs.Empty);
			TrackBar slider = Harness.Field<TrackBar>(form, "tbPointerSpeed");
			Button apply = Harness.Field<Button>(form, "btnApply");

			slider.Value = 8;
			Assert.True(apply.Enabled);
			Harness.Call(form, "btnApply_Click", apply, EventArgs.Empty);
			Assert.Equal(16, form.GetMouseSpeed());
			Assert.False(apply.Enabled);
		}

		[Fact]
		public void OkSetsTheSpeedAndCancelSetsNothing()
		{
			Harness.Call(form, "frmMain_Load", form, EventArgs.Empty);
			TrackBar slider = Harness.Field<TrackBar>(form, "tbPointerSpeed");

			slider.Value = 2;
			Harness.Call(form, "btnCancel_Click", form, EventArgs.Empty);
			Assert.Equal(10, form.GetMouseSpeed());

			frmMain second = new frmMain();
			Harness.Call(second, "frmMain_Load", second, EventArgs.Empty);
			Harness.Field<TrackBar>(second, "tbPointerSpeed").Value = 0;
			Harness.Call(second, "btnOK_Click", second, EventArgs.Empty);
			Assert.Equal(1, second.GetMouseSpeed());
		}

		[Fact]
		public void HelpShowsTheControlsTooltipUntilThePointerLeaves()
		{
			Button ok = Harness.Field<Button>(form, "btnOK");
			ToolTip tips = Harness.Field<ToolTip>(form, "ttHelpProvider");

			Harness.Call(form, "btnOK_HelpRequested", ok, new HelpEventArgs(System.Drawing.Point.Empty));
			Assert.StartsWith("Closes the dialog box and saves", tips.GetToolTip(ok));
			Harness.Call(form, "Control_MouseLeave", ok, EventArgs.Empty);
			Assert.Equal(string.Empty, tips.GetToolTip(ok));
		}
	}
}
