using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using CaldeNo.GHGraphics;
using CaldeNo.GHMenuItem;
using Xunit;

namespace GameHouse.Tests
{
	public class MenuItemTests
	{
		private class ProbeItem : GHMenuItem
		{
			public void Measure(MeasureItemEventArgs e) { OnMeasureItem(e); }
			public void Draw(DrawItemEventArgs e) { OnDrawItem(e); }
		}

		private static ProbeItem Item(string text, GHGraphicalObject shared)
		{
			ProbeItem item = new ProbeItem();
			item.Text = text;
			item.Font = new Font(FontFamily.GenericSansSerif, 9);
			item.IconSize = new Size(24, 24);
			item.GraphicalObject = shared;
			return item;
		}

		private static Bitmap Drawn(ProbeItem item)
		{
			Bitmap surface = new Bitmap(200, 24);
			using (Graphics g = Graphics.FromImage(surface))
				item.Draw(new DrawItemEventArgs(g, item.Font, new Rectangle(0, 0, 200, 24), 0, DrawItemState.None));
			return surface;
		}

		[Fact]
		public void MeasuresBarItemsDropDownItemsAndSeparators()
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			ProbeItem barItem = Item("File", shared);
			ProbeItem dropItem = Item("File", shared);
			ProbeItem separator = Item("-", shared);
			new MainMenu(new MenuItem[] { barItem });
			new ContextMenu(new MenuItem[] { dropItem, separator });
			Assert.True(barItem.OwnerDraw);

			using (Graphics g = Graphics.FromImage(new Bitmap(10, 10)))
			{
				MeasureItemEventArgs bar = new MeasureItemEventArgs(g, 0);
				MeasureItemEventArgs drop = new MeasureItemEventArgs(g, 0);
				MeasureItemEventArgs line = new MeasureItemEventArgs(g, 1);
				barItem.Measure(bar);
				dropItem.Measure(drop);
				separator.Measure(line);

				Assert.Equal(52, drop.ItemWidth - bar.ItemWidth);
				Assert.Equal(24, bar.ItemHeight);
				Assert.Equal(5, line.ItemHeight);
			}
		}

		[Theory]
		[InlineData(RightToLeft.No)]
		[InlineData(RightToLeft.Yes)]
		public void DrawingRestoresTheSharedGradientModeAndFlatBaseColor(RightToLeft direction)
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			ProbeItem item = Item("Open", shared);
			item.Shortcut = Shortcut.CtrlO;
			item.Checked = true;
			ContextMenu menu = new ContextMenu(new MenuItem[] { item, Item("-", shared) });
			menu.RightToLeft = direction;
			Color flat = shared.FlatBaseColor;
			int notified = 0;
			shared.PropertyChanged += delegate { notified++; };

			using (Bitmap surface = new Bitmap(200, 24))
			using (Graphics g = Graphics.FromImage(surface))
			{
				item.Draw(new DrawItemEventArgs(g, item.Font, new Rectangle(0, 0, 200, 24), 0, DrawItemState.HotLight));
				((ProbeItem)menu.MenuItems[1]).Draw(new DrawItemEventArgs(g, item.Font, new Rectangle(0, 0, 200, 5), 1, DrawItemState.None));
			}

			Assert.Equal(LinearGradientMode.Vertical, shared.GradientMode);
			Assert.Equal(flat, shared.FlatBaseColor);
			Assert.Equal(0, notified);
		}

		[Theory]
		[InlineData(RightToLeft.No)]
		[InlineData(RightToLeft.Yes)]
		public void AShortcutThatIsNotShownIsNotDrawn(RightToLeft direction)
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			ProbeItem hidden = Item("Open", shared);
			hidden.Shortcut = Shortcut.CtrlO;
			hidden.ShowShortcut = false;
			ProbeItem plain = Item("Open", shared);
			new ContextMenu(new MenuItem[] { hidden, plain }).RightToLeft = direction;

			using (Bitmap withShortcut = Drawn(hidden))
			using (Bitmap without = Drawn(plain))
				for (int x = 0; x < 200; x++)
					for (int y = 0; y < 24; y++)
						Assert.Equal(without.GetPixel(x, y), withShortcut.GetPixel(x, y));
		}
	}
}
