using System.Drawing;
using System.Drawing.Drawing2D;
using CaldeNo.GHGraphics;
using Xunit;

namespace GameHouse.Tests
{
	public class GraphicalObjectTests
	{
		[Fact]
		public void SettersNotifyUnlessSuppressedAndInvalidateAllAlwaysDoes()
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			int first = 0, second = 0;
			shared.PropertyChanged += delegate { first++; };
			shared.PropertyChanged += delegate { second++; };

			shared.ForeColor = Color.Red;
			Assert.Equal(1, first);
			Assert.Equal(1, second);

			shared.SuppressEvents();
			shared.GradientMode = LinearGradientMode.Horizontal;
			shared.GHFlatStyle = GHFlatStyleEnum.Flat;
			Assert.Equal(1, first);
			shared.InvalidateAll();
			Assert.Equal(2, first);

			shared.ResumeEvents();
			shared.BaseColorTop = Color.Blue;
			Assert.Equal(3, first);
			Assert.Equal(3, second);
		}

		[Fact]
		public void CopyPropertiesCopiesEverySetting()
		{
			GHGraphicalObject source = new GHGraphicalObject();
			source.BaseColorTop = Color.Red; source.BaseColorBottom = Color.Green;
			source.HoverColorTop = Color.Blue; source.HoverColorBottom = Color.Yellow;
			source.DownColorTop = Color.Cyan; source.DownColorBottom = Color.Magenta;
			source.HoverDownColorTop = Color.Olive; source.HoverDownColorBottom = Color.Teal;
			source.FlatBaseColor = Color.Navy; source.FlatHoverColor = Color.Maroon;
			source.FlatDownColor = Color.Purple; source.FlatHoverDownColor = Color.Lime;
			source.NormalBorderColor = Color.Pink; source.FocusBorderColor = Color.Gold;
			source.ForeColor = Color.Brown; source.HoverForeColor = Color.Coral;
			source.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
			source.GHFlatStyle = GHFlatStyleEnum.Flat;
			source.GradientMode = LinearGradientMode.ForwardDiagonal;
			GHGraphicalObject copy = new GHGraphicalObject();
			int notified = 0;
			copy.PropertyChanged += delegate { notified++; };

			copy.CopyProperties(ref source);

			foreach (System.Reflection.PropertyInfo property in typeof(IGHGraphical).GetProperties())
				Assert.Equal(property.GetValue(source), property.GetValue(copy));
			Assert.Equal(LinearGradientMode.ForwardDiagonal, copy.GradientMode);
			Assert.Equal(19, notified);
		}

		[Fact]
		public void RefreshBrushesBuildsEveryBrushWithGradientsFollowingTheMode()
		{
			GHGraphicalObject shared = new GHGraphicalObject();
			Assert.Null(shared.BaseBrush);
			shared.FlatBaseColor = Color.Red;
			shared.RefreshBrushes(new Rectangle(0, 0, 100, 20));

			Assert.Equal(Color.Red.ToArgb(), ((SolidBrush)shared.FlatBaseBrush).Color.ToArgb());
			Assert.NotNull(shared.DisabledBorderPen);
			LinearGradientBrush vertical = (LinearGradientBrush)shared.BaseBrush;
			Assert.Equal(shared.BaseColorTop.ToArgb(), vertical.LinearColors[0].ToArgb());
			Assert.Equal(shared.BaseColorBottom.ToArgb(), vertical.LinearColors[1].ToArgb());
			Assert.True(vertical.Transform.Elements[1] != 0 || vertical.Transform.Elements[2] != 0);

			shared.GradientMode = LinearGradientMode.Horizontal;
			shared.RefreshBrushes(new Rectangle(0, 0, 100, 20));
			LinearGradientBrush horizontal = (LinearGradientBrush)shared.HoverBrush;
			Assert.Equal(0f, horizontal.Transform.Elements[1]);
			Assert.Equal(0f, horizontal.Transform.Elements[2]);
		}
	}
}
