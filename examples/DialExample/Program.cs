using System;
using System.Drawing;
using System.Windows.Forms;
using SOLDERA.Controls;

namespace DialExample
{
	// A form with one DialControl. Click or drag on the dial to set its level; the title bar
	// follows the dial's Changed event.
	internal static class Program
	{
		[STAThread]
		private static void Main()
		{
			var form = new Form { Text = "DialControl example", ClientSize = new Size(240, 270) };
			var dial = new DialControl
			{
				Location = new Point(10, 10), Size = new Size(220, 250),
				Minimum = 0, Maximum = 100, Level = 25, ShowLevel = true, TextFormat = "{0} %",
				NeedleColor = Color.DarkRed, RangeIndicator = true, RangeIndicatorWidth = 4,
				RangeIndicatorColor = Color.SeaGreen, RangeOutIndicatorColor = Color.Gray
			};
			dial.Changed += (s, e) => form.Text = "Level " + dial.Text;
			form.Controls.Add(dial);
			Application.Run(form);
		}
	}
}
