using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using NPlot;
using Xunit;

namespace Stubs.WebUI.Tests
{
    public class NPlotTests
    {
        [Fact]
        public void LinePlotIsDrawnIntoBitmapOfAskedSize()
        {
            var table = new DataTable();
            table.Columns.Add("X", typeof(double));
            table.Columns.Add("Y", typeof(double));
            table.Rows.Add(0.0, 0.0);
            table.Rows.Add(10.0, 10.0);

            var surface = new NPlot.Bitmap.PlotSurface2D(200, 120);
            var line = new LinePlot { DataSource = table.DefaultView, AbscissaData = "X", OrdinateData = "Y" };
            line.Pen.Width = 3;
            line.Color = Color.Red;
            surface.Add(line);
            surface.Refresh();

            using (var image = new System.Drawing.Bitmap(surface.ToStream(ImageFormat.Png)))
            {
                Assert.Equal(new Size(200, 120), image.Size);
                int red = 0;
                for (int x = 0; x < image.Width; x++)
                    for (int y = 0; y < image.Height; y++)
                    {
                        Color c = image.GetPixel(x, y);
                        if (c.R > 200 && c.G < 80 && c.B < 80) red++;
                    }
                // A diagonal of about 150 pixels drawn three pixels wide.
                Assert.True(red > 150, "red pixels: " + red);
                Assert.Equal(Color.White.ToArgb(), image.GetPixel(199, 0).ToArgb());
            }
        }
    }
}
