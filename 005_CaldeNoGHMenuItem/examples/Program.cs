using System;
using System.Drawing;
using System.Windows.Forms;
using CaldeNo.GHGraphics;
using CaldeNo.GHMenuItem;

namespace GHMenuItemExample
{
	/// <summary>
	/// A form with a main menu and a right-to-left context menu (right click) of GHMenuItems that
	/// share one GHGraphicalObject.
	/// </summary>
	class Program
	{
		static GHGraphicalObject shared = new GHGraphicalObject();

		static GHMenuItem Item(string text, params MenuItem[] items)
		{
			GHMenuItem item = new GHMenuItem();
			item.Text = text;
			item.Font = new Font(FontFamily.GenericSansSerif, 9);
			item.IconSize = new Size(24, 24);
			item.HoverAlpha = 60;
			item.GraphicalObject = shared;
			item.MenuItems.AddRange(items);
			return item;
		}

		[STAThread]
		static void Main()
		{
			GHMenuItem save = Item("&Save");
			save.Shortcut = Shortcut.CtrlS;
			GHMenuItem wrap = Item("Word wrap");
			wrap.Checked = true;
			GHMenuItem print = Item("Print");
			print.Enabled = false;

			Form form = new Form();
			form.Text = "GHMenuItem";
			form.Menu = new MainMenu(new MenuItem[] { Item("&File", Item("&Open"), save, Item("-"), print), Item("&View", wrap) });
			form.ContextMenu = new ContextMenu(new MenuItem[] { Item("Copy"), Item("-"), Item("Paste") });
			form.ContextMenu.RightToLeft = RightToLeft.Yes;
			Application.Run(form);
		}
	}
}
