/*
 * An owner-drawn WinForms menu item that sizes and paints itself using the brushes, pens and
 * colours of a shared GHGraphicalObject. OnMeasureItem reserves the size, and OnDrawItem paints
 * the item. OnDrawItem temporarily changes the graphical object's gradient mode and flat base
 * colour. It then hands off to a left-to-right or right-to-left painter, depending on the owning
 * menu's RightToLeft setting, and afterwards restores both values. Both painters follow the same
 * steps: separator, icon choice, background for the hover, selected or normal state, then text and
 * shortcut. GraphicalObject and Font must be set before the menu is shown, because measuring and
 * drawing dereference both without checks.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing.Text;
using CaldeNo.GHGraphics;

namespace CaldeNo.GHMenuItem
{
	/// <summary>
	/// Implements IGHGraphicalControl so that icons, hover alpha, font and the graphical object can
	/// be set through one interface.
	/// </summary>
	public class GHMenuItem : MenuItem , IGHGraphicalControl
	{
		#region Windows Form Designer generated code
		/// <summary>
		/// Disposes the component container when called from Dispose(), then lets MenuItem release
		/// its own resources.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion

		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Alpha channel (0–255) of the hover and selection fill; Color.FromArgb throws for values
		/// outside that range.
		/// </summary>
		private int hoverAlpha;
		private object tag;
		private Size iconSize;
		/// <summary>
		/// Source of every brush, pen and colour used when painting; it is mutated during each draw
		/// and restored afterwards.
		/// </summary>
		private GHGraphicalObject graphicalObject;
		/// <summary>
		/// Also overwritten on every draw with a bold or regular copy, depending on DefaultItem.
		/// </summary>
		private Font itemFont;
		private Icon checkedIcon;
		private Icon disabledIcon;
		private Icon radioIcon;
		private Icon baseIcon;
		private Icon hoverIcon;

		public GHMenuItem()
		{
			OwnerDrawElements();
		}

		/// <summary>
		/// OwnerDraw makes WinForms raise MeasureItem and DrawItem for this item instead of
		/// painting it natively.
		/// </summary>
		private void OwnerDrawElements()
		{
			this.OwnerDraw=true;		
		}

		protected override void OnMeasureItem(MeasureItemEventArgs e)
		{ 
			StringFormat stringFormat = new StringFormat();
			stringFormat.HotkeyPrefix = HotkeyPrefix.Show;

			base.OnMeasureItem(e);
			
			string label = string.Empty;
			// The shortcut text counts toward the width only when it will be drawn: a shortcut is
			// set, ShowShortcut is on, and the item has no submenu.
			if (Shortcut!=System.Windows.Forms.Shortcut.None && ShowShortcut && !IsParent)
			{
				// The two strings are joined with no separator; the extra padding added below
				// leaves the gap between the label and the shortcut.
				label = Text + ConvertShortCutToString();
			}
			else
			{
				label = Text;
			}
			// The parent's exact type name is compared, so a class derived from MainMenu is
			// measured as a drop-down item. Menu-bar items get 2 pixels of padding. Drop-down
			// items get 54 pixels, which covers the icon column and text insets; for example, a
			// 100-pixel label becomes 154 wide.
			if (Parent.GetType().Name=="MainMenu")
			{
				e.ItemWidth = Convert.ToInt32(e.Graphics.MeasureString(label, itemFont, 0, stringFormat).Width) + 2;			
			}
			else
			{
				e.ItemWidth = Convert.ToInt32(e.Graphics.MeasureString(label, itemFont, 0, stringFormat).Width) + 54;			
			}
			
			// A "-" caption is a separator and gets a 5-pixel strip; every other item is 24 pixels
			// tall whatever IconSize is.
			if (Text=="-")
			{
				e.ItemHeight=5;
			}
			else
			{
				e.ItemHeight=24;    
			}
		}

		/// <summary>
		/// Picks the painter from the owning menu. An item with no main menu is treated as a
		/// context menu item, and its context menu's RightToLeft decides.
		/// </summary>
		protected override void OnDrawItem(DrawItemEventArgs e)
		{
			// Both painters rely on a horizontal gradient whose flat base colour is the top base
			// colour. The caller's settings are saved here so they can be put back.
			LinearGradientMode savedGradientMode = graphicalObject.GradientMode;
			Color savedFlatBaseColor = graphicalObject.FlatBaseColor;
            // Bracketed by ResumeEvents at the end, so the temporary property changes happen while
            // the object's events are suppressed.
            GraphicalObject.SuppressEvents();
			graphicalObject.GradientMode = LinearGradientMode.Horizontal;
			graphicalObject.FlatBaseColor = this.GraphicalObject.BaseColorTop;
			if (GetMainMenu()==null)
			{
				//It is a context menu item...
				if (GetContextMenu().RightToLeft==RightToLeft.Yes)
				{
					OnDrawReverseItem(e);
				}
				else
				{
					OnDrawItemRow(e);
				}
			}
			else
			{
				if (GetMainMenu().RightToLeft == RightToLeft.Yes)
				{
					OnDrawReverseItem(e);
				}
				else
				{
					OnDrawItemRow(e);
				}
			}
			// Restored in reverse order of the changes, before events resume.
			graphicalObject.FlatBaseColor = savedFlatBaseColor;
			graphicalObject.GradientMode = savedGradientMode;
            GraphicalObject.ResumeEvents();
		}

		/// <summary>
		/// Paints a left-to-right item: an icon column of IconSize.Width on the left in drop-downs,
		/// then the text, with the shortcut right-aligned.
		/// </summary>
		private void OnDrawItemRow(DrawItemEventArgs e)
		{
			int colWidth=0;
			Icon icon = baseIcon;
			Icon hIcon = hoverIcon;
			StringFormat stringFormat = new StringFormat();	
			stringFormat.HotkeyPrefix = HotkeyPrefix.Show;

			// The icon-column rectangle is passed to RefreshBrushes before any fill, so the
			// brushes match this item's area.
			Rectangle r = new Rectangle(e.Bounds.X,e.Bounds.Y, iconSize.Width, e.Bounds.Height);
			graphicalObject.RefreshBrushes(r);

			// Separators fill the row and the icon column, then draw a rule at y+2.5, which is the
			// middle of the 5-pixel height. The rule starts 5 pixels past the icon column.
			if (Text =="-")
			{				
				e.Graphics.FillRectangle(graphicalObject.FlatBaseBrush, e.Bounds);
				if (graphicalObject.GHFlatStyle==GHFlatStyleEnum.ThreeDimensional)
				{
					e.Graphics.FillRectangle(graphicalObject.BaseBrush, e.Bounds.X, e.Bounds.Y, iconSize.Width, e.Bounds.Height);							
				}
				else
				{
					e.Graphics.FillRectangle(graphicalObject.FlatDownBrush, e.Bounds.X, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
				}				
				e.Graphics.DrawLine(graphicalObject.BaseBorderPen,e.Bounds.X + this.IconSize.Width + 5,e.Bounds.Y +2.5f,e.Bounds.Width,e.Bounds.Y +2.5f);
				return;
			}
			
			// Menu-bar items have no icon column, so the background and text start at the left
			// edge.
			if (Parent.GetType().Name != "MainMenu")
			{
				colWidth=iconSize.Width;
			}
			else
			{
				colWidth=0;
			}

			// Without a hover icon, the base icon is also used in the hover and selected states.
			if (hIcon==null)
			{
				hIcon=icon;
			}

			// A checked item replaces both icons with the radio or check image, where one is set, at
			// the configured icon size.
			if (Checked)
			{
				if (RadioCheck)
				{
					if (RadioIcon!=null) hIcon = icon = new Icon(RadioIcon, iconSize);
				}
				else
				{
					if (CheckedIcon!=null) hIcon = icon = new Icon(CheckedIcon, iconSize);
				}					
			}

			// A disabled icon takes precedence over the check or radio image, because it is
			// assigned after them.
			if (!Enabled && DisabledIcon!=null)
			{
				hIcon = icon = new Icon(DisabledIcon, iconSize);
			}

			int w=0;
			Rectangle iconBounds = new Rectangle();
			Rectangle hIconBounds = new Rectangle();
			
			// Centres the icon in the IconSize cell using integer halves. For example, a 24×24
			// cell with a 16×16 icon gives an offset of 4 on each axis; a 15-wide icon gives
			// (24−15)/2 = 4.
			if (icon != null)
			{
				w = (this.IconSize.Width -  icon.Width) / 2;
				iconBounds.X = e.Bounds.X + w;

				w = (this.IconSize.Height -  icon.Height) / 2;
				iconBounds.Y = e.Bounds.Y + w;

				iconBounds.Width = icon.Width;
				iconBounds.Height = icon.Height;
			}

			if (hIcon != null)
			{
				w = (this.IconSize.Width -  hIcon.Width) / 2;
				hIconBounds.X = e.Bounds.X + w;
				w = (this.IconSize.Height -  hIcon.Height) / 2;
				hIconBounds.Y = e.Bounds.Y + w;
				hIconBounds.Width = hIcon.Width;
				hIconBounds.Height = hIcon.Height;
			}

			// HotLight is tested first, so a hot-lit item gets the hover look even if it is also
			// selected.
			if ((e.State & DrawItemState.HotLight) == DrawItemState.HotLight)
			{
				using (SolidBrush hoverBrush = new SolidBrush( Color.FromArgb (hoverAlpha, this.GraphicalObject.FocusBorderColor)))
					e.Graphics.FillRectangle(hoverBrush,e.Bounds.X + colWidth, e.Bounds.Y,e.Bounds.Width + colWidth, e.Bounds.Height);
				e.Graphics.DrawRectangle(graphicalObject.FocusBorderPen,e.Bounds.X + colWidth,e.Bounds.Y,e.Bounds.Width - 0.5f,e.Bounds.Height - 0.5f);	
				
				if ((hIcon!=null) && Parent.GetType().Name != "MainMenu")
				{
					e.Graphics.DrawIconUnstretched(hIcon,hIconBounds);
				}
			}
			else if((e.State & DrawItemState.Selected) == DrawItemState.Selected && Enabled==true)
			{
				
				// A selected menu-bar item gets a light grey edge line just outside its right
				// border.
				if (Parent.GetType().Name =="MainMenu")
				{
					using (Pen edgePen = new Pen(Color.LightGray, 2.1f))
						e.Graphics.DrawLine(edgePen,e.Bounds.X + e.Bounds.Width+1,e.Bounds.Y+4,e.Bounds.X + e.Bounds.Width+1,e.Bounds.Y+e.Bounds.Height);
				}
				using (SolidBrush selectedBrush = new SolidBrush( Color.FromArgb (hoverAlpha, this.GraphicalObject.FocusBorderColor)))
					e.Graphics.FillRectangle(selectedBrush,e.Bounds.X, e.Bounds.Y,e.Bounds.Width + colWidth -1, e.Bounds.Height - 1);
				e.Graphics.DrawRectangle(graphicalObject.FocusBorderPen,e.Bounds.X,e.Bounds.Y,e.Bounds.Width - 1,e.Bounds.Height - 1);

				if (hIcon!=null && Parent.GetType().Name != "MainMenu")
				{
					e.Graphics.DrawIconUnstretched(hIcon,hIconBounds);
				}
			}
			else
			{
				// Normal state: the icon column is painted with the 3D or flat-down brush, then
				// the text area with the flat base brush.
				if (Parent.GetType().Name != "MainMenu")
				{
					if (graphicalObject.GHFlatStyle == GHFlatStyleEnum.ThreeDimensional)
					{
						e.Graphics.FillRectangle(graphicalObject.BaseBrush, e.Bounds.X, e.Bounds.Y, iconSize.Width, e.Bounds.Height);
					}
					else
					{		
						e.Graphics.FillRectangle(graphicalObject.FlatDownBrush, e.Bounds.X, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
					}
				}
				e.Graphics.FillRectangle(graphicalObject.FlatBaseBrush,e.Bounds.X + colWidth, e.Bounds.Y, e.Bounds.Width + colWidth + 3, e.Bounds.Height);
				if ((icon!=null) && Parent.GetType().Name != "MainMenu")
				{
					e.Graphics.DrawIconUnstretched(icon,iconBounds);
				}
			}


			stringFormat.HotkeyPrefix = HotkeyPrefix.Show;
			stringFormat.LineAlignment =StringAlignment.Center;
			e.Graphics.TextRenderingHint = graphicalObject.TextRenderingHint;
			// Replaces the stored font each draw, so Font afterwards reflects this item's bold or
			// regular style.
			if (DefaultItem)
			{
				itemFont = new Font(itemFont.FontFamily, itemFont.Size, FontStyle.Bold);
			}
			else
			{
				itemFont = new Font(itemFont.FontFamily, itemFont.Size, FontStyle.Regular);
			}

			if (Parent.GetType().Name != "MainMenu")
			{
				// Text starts 5 pixels after the icon column and is vertically centred by
				// LineAlignment.
				r = new Rectangle(e.Bounds.X + colWidth + 5, e.Bounds.Y, e.Bounds.Width , e.Bounds.Height);
				graphicalObject.RefreshBrushes(r);
				if (Enabled==false)
				{
					e.Graphics.DrawString(Text, itemFont, graphicalObject.DisabledTextBrush, r, stringFormat);
				}
				else
				{
					e.Graphics.DrawString(Text, itemFont, this.graphicalObject.BaseTextBrush, r, stringFormat);
				}
				if (Shortcut!=System.Windows.Forms.Shortcut.None && ShowShortcut && !IsParent)
				{
					System.Drawing.SizeF shortcutSize = e.Graphics.MeasureString(ConvertShortCutToString(), itemFont);
					// Right-aligns the shortcut 10 pixels in from the item's width. For example, a
					// width of 200 and a 40-pixel shortcut give X = 150 and Width = 41.
					r.X = (int)(e.Bounds.Width - shortcutSize.Width - 10);
					r.Width = (int)shortcutSize.Width + 1;
					stringFormat.Alignment = StringAlignment.Far;
					graphicalObject.RefreshBrushes(r);
					if (Enabled==false)
					{
						e.Graphics.DrawString(ConvertShortCutToString(), itemFont, graphicalObject.DisabledTextBrush, r, stringFormat);
					}
					else
					{
						e.Graphics.DrawString(ConvertShortCutToString(), itemFont, this.graphicalObject.BaseTextBrush, r, stringFormat);
					}
				}
			}
			else
			{
				// Menu-bar captions are centred in the full bounds and drawn with the base text
				// brush, whatever Enabled is.
				stringFormat.Alignment =StringAlignment.Center;
				e.Graphics.DrawString(this.Text,itemFont,this.graphicalObject.BaseTextBrush,e.Bounds,stringFormat);
			}
			// A checked, radio or disabled icon is a copy made for this draw alone.
			if (icon!=baseIcon) icon.Dispose();
		}

		/// <summary>
		/// Mirror of OnDrawItemRow for right-to-left menus. The icon column sits at the right edge,
		/// text flows right to left, and the shortcut moves to the left.
		/// </summary>
		private void OnDrawReverseItem(DrawItemEventArgs e)
		{
			int colWidth=0;
			Icon icon = baseIcon;
			Icon hIcon = hoverIcon;
			StringFormat stringFormat = new StringFormat();
			// The icon column starts at Bounds.Width − IconSize.Width, measured from Bounds.Width
			// rather than from Bounds.X.
			Rectangle r = new Rectangle(e.Bounds.Width - iconSize.Width,e.Bounds.Y,iconSize.Width, iconSize.Height);
			graphicalObject.GradientMode= LinearGradientMode.Horizontal;
			graphicalObject.FlatBaseColor= this.GraphicalObject.BaseColorTop;
			graphicalObject.RefreshBrushes(r);

			if (Text =="-")
			{
				e.Graphics.FillRectangle(graphicalObject.FlatBaseBrush, e.Bounds);
				if (graphicalObject.GHFlatStyle==GHFlatStyleEnum.ThreeDimensional)
				{
					e.Graphics.FillRectangle(graphicalObject.DownBrush, e.Bounds.Width - iconSize.Width, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
				}
				else
				{
					e.Graphics.FillRectangle(graphicalObject.FlatDownBrush, e.Bounds.Width - iconSize.Width, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
				}
				// The separator rule runs from the left edge to 8 pixels short of the right-hand
				// icon column.
				e.Graphics.DrawLine(graphicalObject.BaseBorderPen,e.Bounds.X,e.Bounds.Y +2.5f,e.Bounds.Width - this.IconSize.Width - 8,e.Bounds.Y +2.5f);
				return;
			}
			
			if (Parent.GetType().Name != "MainMenu")
			{
				colWidth=iconSize.Width;
			}
			else
			{
				colWidth=0;
			}

			if (hIcon==null)
			{
				hIcon=icon;
			}

			if (Checked)
			{
				if (RadioCheck)
				{
					if (RadioIcon!=null) hIcon = icon = new Icon(RadioIcon, iconSize);
				}
				else
				{
					if (CheckedIcon!=null) hIcon = icon = new Icon(CheckedIcon, iconSize);
				}					
			}

			if (!Enabled && DisabledIcon!=null)
			{
				hIcon = icon = new Icon(DisabledIcon, iconSize);
			}

			int w=0;
			Rectangle iconBounds = new Rectangle();
			Rectangle hIconBounds = new Rectangle();
			
			if (icon != null)
			{
				w = (this.IconSize.Width -  icon.Width) / 2;
				// Same centring as the left-to-right painter, offset from the right-hand column's
				// left edge.
				iconBounds.X = e.Bounds.Width - this.IconSize.Width + w;
				w = (this.IconSize.Height -  icon.Height) / 2;
				iconBounds.Y = e.Bounds.Y + w;
				iconBounds.Width = icon.Width;
				iconBounds.Height = icon.Height;
			}

			if (hIcon != null)
			{
				w = (this.IconSize.Width -  hIcon.Width) / 2;
				hIconBounds.X = e.Bounds.Width - this.IconSize.Width + w;
				w = (this.IconSize.Height -  hIcon.Height) / 2;
				hIconBounds.Y = e.Bounds.Y + w;
				hIconBounds.Width = hIcon.Width;
				hIconBounds.Height = hIcon.Height;
			}

			if ((e.State & DrawItemState.HotLight) == DrawItemState.HotLight)
			{
				// In right-to-left mode the hover fill takes its colour from FlatHoverColor, while
				// the selected fill below uses FocusBorderColor.
				using (SolidBrush hoverBrush = new SolidBrush( Color.FromArgb (hoverAlpha, this.graphicalObject.FlatHoverColor)))
					e.Graphics.FillRectangle(hoverBrush, e.Bounds.X + colWidth, e.Bounds.Y,e.Bounds.Width + colWidth, e.Bounds.Height);
				e.Graphics.DrawRectangle(graphicalObject.FocusBorderPen,e.Bounds.X + colWidth,e.Bounds.Y,e.Bounds.Width - 0.5f,e.Bounds.Height - 0.5f);	
				if (hIcon!=null && Parent.GetType().Name !="MainMenu")
				{
					e.Graphics.DrawIconUnstretched(hIcon,hIconBounds);
				}
			}
			else if((e.State & DrawItemState.Selected) == DrawItemState.Selected && Enabled==true)
			{
				if (Parent.GetType().Name =="MainMenu")
				{
					// A selected menu-bar item's edge line is drawn on the left, just outside its
					// bounds.
					using (Pen edgePen = new Pen(Color.LightGray, 2.1f))
						e.Graphics.DrawLine(edgePen,e.Bounds.X -1,e.Bounds.Y+4,e.Bounds.X -1,e.Bounds.Y+e.Bounds.Height);
				}				
				using (SolidBrush selectedBrush = new SolidBrush( Color.FromArgb (hoverAlpha, this.GraphicalObject.FocusBorderColor)))
					e.Graphics.FillRectangle(selectedBrush,e.Bounds.X, e.Bounds.Y,e.Bounds.Width + colWidth, e.Bounds.Height);
				e.Graphics.DrawRectangle(graphicalObject.FocusBorderPen,e.Bounds.X, e.Bounds.Y, e.Bounds.Width - 1, e.Bounds.Height - 1);
				if (hIcon!=null && Parent.GetType().Name != "MainMenu")
				{
					e.Graphics.DrawIconUnstretched(hIcon,hIconBounds);
				}
			}
			else
			{
				if (Parent.GetType().Name != "MainMenu")
				{
					if (graphicalObject.GHFlatStyle == GHFlatStyleEnum.ThreeDimensional)
					{
						e.Graphics.FillRectangle(graphicalObject.DownBrush, e.Bounds.Width - iconSize.Width, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
					}
					else
					{
						e.Graphics.FillRectangle(graphicalObject.FlatDownBrush, e.Bounds.Width - iconSize.Width, e.Bounds.Y, iconSize.Width, e.Bounds.Height);		
					}
				}
				e.Graphics.FillRectangle(graphicalObject.FlatBaseBrush, e.Bounds.X-2, e.Bounds.Y, e.Bounds.Width-colWidth+2, e.Bounds.Height);
				if (icon!=null && Parent.GetType().Name != "MainMenu")
				{
					e.Graphics.DrawIconUnstretched(icon,iconBounds);
				}
			}

			stringFormat.HotkeyPrefix = HotkeyPrefix.Show;
			stringFormat.LineAlignment =StringAlignment.Center;
			e.Graphics.TextRenderingHint = graphicalObject.TextRenderingHint;

			if (DefaultItem)
			{
				itemFont = new Font(itemFont.FontFamily, itemFont.Size, FontStyle.Bold);
			}
			else
			{
				itemFont = new Font(itemFont.FontFamily, itemFont.Size, FontStyle.Regular);
			}

			if (Parent.GetType().Name != "MainMenu")
			{
				// The text box ends before the icon column, starting 5 pixels left of the bounds.
				r = new Rectangle(e.Bounds.X - 5, e.Bounds.Y, e.Bounds.Width - iconSize.Width, e.Bounds.Height);
				// Right-to-left text direction makes the caption hug the right side of the box,
				// next to the icon column.
				stringFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft;
				if (Enabled==false)
				{
					e.Graphics.DrawString(Text, itemFont, graphicalObject.DisabledTextBrush, r, stringFormat);
				}
				else
				{
					e.Graphics.DrawString(Text, itemFont, this.graphicalObject.BaseTextBrush, r, stringFormat);
				}
				if (Shortcut!=System.Windows.Forms.Shortcut.None && ShowShortcut && !IsParent)
				{
					System.Drawing.SizeF shortcutSize = e.Graphics.MeasureString(ConvertShortCutToString(), itemFont);
					stringFormat.Alignment = StringAlignment.Far;
					// The shortcut box sits at the left edge, 10 pixels wider than the text plus
					// 1. With far alignment under right-to-left flow, the shortcut lands at the
					// left end of that box.
					r.X = e.Bounds.X + 5;
					r.Width = (int)(shortcutSize.Width + 10) + 1;
					graphicalObject.RefreshBrushes(r);
				
					if (Enabled==false)
					{
						e.Graphics.DrawString(ConvertShortCutToString(), itemFont, graphicalObject.DisabledTextBrush, r, stringFormat);
					}
					else
					{
						e.Graphics.DrawString(ConvertShortCutToString(), itemFont, this.graphicalObject.BaseTextBrush, r, stringFormat);
					}
				}
			}
			else
			{
				stringFormat.Alignment =StringAlignment.Center;
				e.Graphics.DrawString(this.Text,itemFont,this.graphicalObject.BaseTextBrush,e.Bounds,stringFormat);
			}
			// A checked, radio or disabled icon is a copy made for this draw alone.
			if (icon!=baseIcon) icon.Dispose();
		}

		/// <summary>
		/// Shared by measuring and both painters, so the measured width and the drawn shortcut use
		/// the same string.
		/// </summary>
		private string ConvertShortCutToString()
		{
			// Shortcut values share their bit layout with Keys combinations, so the Keys converter
			// renders them; for example, Shortcut.CtrlO becomes "Ctrl+O".
			Keys key = (Keys)this.Shortcut;
			return TypeDescriptor.GetConverter(typeof(Keys)).ConvertToString(key);
		}

		#region IGHGraphicalControl Members
		public int HoverAlpha{get{return hoverAlpha;} set{hoverAlpha = value;}}
		/// <summary>
		/// BaseIcon and HoverIcon keep resized copies at the current IconSize, so IconSize must be
		/// set first. Assigning null is ignored, so the stored icon stays.
		/// </summary>
		public Icon BaseIcon{get{return baseIcon;} set{if (value!=null){baseIcon = new Icon(value, IconSize);}}}
		public Icon HoverIcon{get{return hoverIcon;} set{if (value!=null){hoverIcon = new Icon(value, IconSize);}}}
		/// <summary>
		/// Changing IconSize later does not resize the stored base or hover icons. It only affects
		/// layout and the copies made at draw time.
		/// </summary>
		public Size IconSize{get{return iconSize;} set{iconSize = value;}}
		/// <summary>
		/// DisabledIcon, CheckedIcon and RadioIcon are kept as given and copied at IconSize on each
		/// draw that uses them.
		/// </summary>
		public Icon DisabledIcon {get {return disabledIcon;} set{disabledIcon = value;}}
		public Icon CheckedIcon {get {return checkedIcon;} set{checkedIcon = value;}}
		public Icon RadioIcon {get {return radioIcon;} set{radioIcon = value;}}
		public object Tag {get {return tag;} set{tag = value;}}
		public GHGraphicalObject GraphicalObject {get{return graphicalObject;} set{graphicalObject = value;}}
		public Font Font {get{return itemFont;} set{itemFont = value;}}
		public string Company{get{return "CaldeNo®";}}
		public string Copyright{get{return "Copyright © 2002-2005 CaldeNo";}}
		public string ProductFullName{get{return "PS® GameHouse™ MenuItem";}}
		public string ProductVersion{get{return "1.0.0.0";}}
		#endregion
	}	
}
