using System;
using System.Drawing;
using CaldeNo.GHGraphics;

namespace GHGraphicsExample
{
	/// <summary>
	/// Two listeners share one GHGraphicalObject: a change made through it reaches both.
	/// </summary>
	class Program
	{
		static void Main()
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			shared.PropertyChanged += delegate(object sender) { Console.WriteLine("button sees ForeColor " + ((GHGraphicalObject)sender).ForeColor.Name); };
			shared.PropertyChanged += delegate(object sender) { Console.WriteLine("menu item sees ForeColor " + ((GHGraphicalObject)sender).ForeColor.Name); };
			shared.ForeColor = Color.Crimson;
			shared.RefreshBrushes(new Rectangle(0, 0, 80, 24));
			Console.WriteLine("text brush now " + shared.BaseTextBrush.Color.Name);
		}
	}
}
