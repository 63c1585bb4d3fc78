// IxmeVia's image display: a form with an IxmeVia shows a 4 by 2 indexed image through a colormap
// of its own, then prints the colours of a few display pixels read from the canvas.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

static class ImageExample
{
	[STAThread]
	static void Main()
	{
		// Index 0 is red, 1 green, 2 blue, 3 white; the rest of the colormap stays black.
		byte[] colormap = new byte[768];
		colormap[0] = 255;
		colormap[4] = 255;
		colormap[8] = 255;
		colormap[9] = colormap[10] = colormap[11] = 255;
		byte[] image = { 0, 1, 2, 3, 3, 2, 1, 0 };
		GCHandle pinned = GCHandle.Alloc(image, GCHandleType.Pinned);

		Form form = new Form { Text = "IxmeVia image example" };
		IxmeVia.IxmeVia display = new IxmeVia.IxmeVia();
		form.Controls.Add(display);
		display.Size = new Size(80, 40);
		form.Show();
		Application.DoEvents();

		display.LoadNewColormap(ref colormap);
		display.SpecifyImageSource(pinned.AddrOfPinnedObject().ToInt64(), 4, 2);
		display.DisplaySourceImage();

		// Each image pixel covers 20 by 20 display pixels; the canvas keeps its bottom row first.
		for (int y = 10; y < 40; y += 20)
		{
			for (int x = 10; x < 80; x += 20)
			{
				IntPtr at = display.Canvas.BitmapDataPtr + (display.Canvas.Height - 1 - y) * display.Canvas.BytesPerScanLine + 3 * x;
				Console.WriteLine("pixel ({0}, {1}): red {2} green {3} blue {4}", x, y,
					Marshal.ReadByte(at, 2), Marshal.ReadByte(at, 1), Marshal.ReadByte(at));
			}
		}

		display._Finalize_();
		form.Close();
		pinned.Free();
	}
}
