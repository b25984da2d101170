using System;
using System.IO;
using System.Windows.Forms;
using CaretBlink;
using Xunit;

namespace GameHouse.Tests
{
	public class CaretBlinkTests
	{
		private readonly string home = Harness.FreshHome();

		private static CaretBlinkForm Loaded()
		{
			CaretBlinkForm form = new CaretBlinkForm();
			Harness.Call(form, "CaretBlinkForm_Load", form, EventArgs.Empty);
			return form;
		}

		[Fact]
		public void LoadShowsTheSystemsDelayRateAndBlinkTime()
		{
			File.WriteAllText(Path.Combine(home, ".gamehouse-user32"), "10 20 2 600\n");
			CaretBlinkForm form = Loaded();

			// The slider runs Long (delay 3) to Short (delay 0), so delay 2 sits at 1.
			Assert.Equal(1, Harness.Field<TrackBar>(form, "repeatDelayTrackBar").Value);
			Assert.Equal(20, Harness.Field<TrackBar>(form, "repeatRateTrackBar").Value);
			Assert.Equal(600, Harness.Field<TrackBar>(form, "cursorBlinkTrackBar").Value);
			Assert.False(Harness.Field<Button>(form, "applyButton").Enabled);
		}

		[Fact]
		public void ApplyAndOkWriteDelayAndRateAndCancelWritesNothing()
		{
			CaretBlinkForm form = Loaded();
			Harness.Field<TrackBar>(form, "repeatDelayTrackBar").Value = 3;
			Harness.Field<TrackBar>(form, "repeatRateTrackBar").Value = 12;
			Assert.True(Harness.Field<Button>(form, "applyButton").Enabled);
			Harness.Call(form, "applyButton_Click", form, EventArgs.Empty);

			CaretBlinkForm second = Loaded();
			Assert.Equal(3, Harness.Field<TrackBar>(second, "repeatDelayTrackBar").Value);
			Assert.Equal(12, Harness.Field<TrackBar>(second, "repeatRateTrackBar").Value);
			Harness.Field<TrackBar>(second, "repeatRateTrackBar").Value = 5;
			Harness.Call(second, "cancelButton_Click", second, EventArgs.Empty);
			Assert.Equal(12, Harness.Field<TrackBar>(Loaded(), "repeatRateTrackBar").Value);

			CaretBlinkForm third = Loaded();
			Harness.Field<TrackBar>(third, "repeatDelayTrackBar").Value = 3;
			Harness.Call(third, "okButton_Click", third, EventArgs.Empty);
			Assert.Equal("0", File.ReadAllText(Path.Combine(home, ".gamehouse-user32")).Split(' ')[2]);
		}

		[Fact]
		public void TheBlinkSliderSetsTheTimerThatBlinksTheCursor()
		{
			CaretBlinkForm form = new CaretBlinkForm();
			form.Show();
			System.Timers.Timer timer = Harness.Field<System.Timers.Timer>(form, "blinkTimer");
			PictureBox cursor = Harness.Field<PictureBox>(form, "cursorPictureBox");
			Assert.Equal(530, timer.Interval);
			Assert.True(timer.Enabled);

			Harness.Field<TrackBar>(form, "cursorBlinkTrackBar").Value = 900;
			Assert.Equal(900, timer.Interval);
			bool shown = cursor.Visible;
			Harness.Call(form, "blinkTimer_Elapsed", timer, null);
			Assert.NotEqual(shown, cursor.Visible);
			form.Close();
		}
	}
}
