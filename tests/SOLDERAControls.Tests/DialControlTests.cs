using System.Drawing;
using System.Windows.Forms;
using SOLDERA.Controls;
using Xunit;

namespace SOLDERAControls.Tests
{
	public class DialControlTests
	{
		// Paints the dial into a bitmap through its own OnPaint.
		private class PaintedDial : DialControl
		{
			public Bitmap Render()
			{
				var bmp = new Bitmap(Width, Height);
				using (var g = Graphics.FromImage(bmp))
					OnPaint(new PaintEventArgs(g, ClientRectangle));
				return bmp;
			}
		}

		private static bool IsNeedle(Bitmap b, int x, int y) => b.GetPixel(x, y).ToArgb() == Color.Red.ToArgb();

		[Fact]
		public void SettingLevel_MovesNeedleAndRaisesChanged()
		{
			using (var dial = new PaintedDial { Size = new Size(104, 104), BorderStyle = BorderStyle.None,
				DialColor = Color.White, NeedleColor = Color.Red, NeedleWidth = 3 })
			{
				int changed = 0;
				dial.Changed += (s, e) => changed++;

				// Minimum 0, Maximum 100, sweep 270 degrees: level 50 points straight up from the
				// centre (52,52), level 100 down to the right.
				dial.Level = 50;
				Bitmap mid = dial.Render();
				dial.Level = 100;
				Bitmap max = dial.Render();

				Assert.Equal(100, dial.Level);
				Assert.Equal("100", dial.Text);
				Assert.Equal(2, changed);
				Assert.True(IsNeedle(mid, 52, 25));
				Assert.False(IsNeedle(mid, 73, 73));
				Assert.True(IsNeedle(max, 73, 73));
				Assert.False(IsNeedle(max, 52, 25));

				// Out-of-range levels are clamped to Minimum/Maximum and still raise Changed.
				dial.Level = 500;
				Assert.Equal(100, dial.Level);
				dial.Level = -5;
				Assert.Equal(0, dial.Level);
				Assert.Equal(4, changed);

				// Narrowing the range moves the level into it.
				dial.Minimum = 5;
				Assert.Equal(5, dial.Level);
				dial.Level = 50;
				dial.Maximum = 10;
				Assert.Equal(10, dial.Level);
			}
		}
	}
}
