// Stand-in for the NPlot charting library, which no registry here serves. It holds only the
// members that 223 SolneZaSDK Misc/Graphs/GraphGenerator.vb calls and draws line plots, filled
// regions, point markers, a grid, axes, a title and a legend with System.Drawing into a bitmap of
// the size the caller asks for. Written from the caller; it is not the library's own code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;

namespace NPlot
{
    /// <summary>Anything that can be added to a plot surface.</summary>
    public interface IDrawable { }

    /// <summary>Maps world values to pixels inside the plot area.</summary>
    internal sealed class Transform
    {
        public RectangleF Area;
        public double XMin, XMax, YMin, YMax;

        public float X(double x) { return Area.Left + (float)((x - XMin) / (XMax - XMin) * Area.Width); }
        public float Y(double y) { return Area.Bottom - (float)((y - YMin) / (YMax - YMin) * Area.Height); }
    }

    internal interface IPaintable
    {
        void Paint(Graphics g, Transform t);
    }

    /// <summary>A plot that reads its points from a data source and may appear in the legend.</summary>
    internal interface IDataPlot : IPaintable
    {
        bool ShowInLegend { get; }
        string Label { get; }
        List<PointD> GetPoints(out bool xIsDate);
        void PaintLegendSymbol(Graphics g, RectangleF box);
    }

    internal struct PointD
    {
        public double X, Y;
        public PointD(double x, double y) { X = x; Y = y; }
    }

    /// <summary>Reads abscissa/ordinate pairs from a DataView, DataTable or list of rows.</summary>
    internal static class DataReader
    {
        public static List<PointD> Read(object source, string xColumn, string yColumn, out bool xIsDate)
        {
            xIsDate = false;
            var points = new List<PointD>();
            IEnumerable rows = source is DataTable table ? (IEnumerable)table.Rows : source as IEnumerable;
            if (rows == null) return points;
            int index = 0;
            foreach (object row in rows)
            {
                object x = GetValue(row, xColumn);
                object y = GetValue(row, yColumn);
                double xv;
                if (x is DateTime date) { xv = date.Ticks; xIsDate = true; }
                else if (!TryNumber(x, out xv)) xv = index;
                index++;
                double yv;
                if (TryNumber(y, out yv)) points.Add(new PointD(xv, yv));
            }
            return points;
        }

        private static object GetValue(object row, string column)
        {
            if (row is DataRowView view) return view[column];
            if (row is DataRow dataRow) return dataRow[column];
            return null;
        }

        private static bool TryNumber(object value, out double result)
        {
            result = 0;
            if (value == null || value is DBNull) return false;
            if (value is IConvertible && !(value is string))
            {
                try { result = Convert.ToDouble(value, CultureInfo.InvariantCulture); return true; }
                catch (InvalidCastException) { return false; }
            }
            return double.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Any, CultureInfo.InvariantCulture, out result);
        }
    }

    public class Grid : IDrawable, IPaintable
    {
        public enum GridType { None, Coarse, Fine }

        public GridType HorizontalGridType { get; set; } = GridType.Coarse;
        public GridType VerticalGridType { get; set; } = GridType.Coarse;
        public Pen MajorGridPen { get; set; } = new Pen(Color.LightGray);
        public Pen MinorGridPen { get; set; } = new Pen(Color.LightGray) { DashStyle = DashStyle.Dot };

        // The surface hands in the tick positions of both axes before painting.
        internal double[] XTicks = new double[0];
        internal double[] YTicks = new double[0];

        void IPaintable.Paint(Graphics g, Transform t)
        {
            if (VerticalGridType != GridType.None)
                DrawLines(g, XTicks, VerticalGridType == GridType.Fine, v => { float x = t.X(v); g.DrawLine(Current, x, t.Area.Top, x, t.Area.Bottom); }, t.XMin, t.XMax);
            if (HorizontalGridType != GridType.None)
                DrawLines(g, YTicks, HorizontalGridType == GridType.Fine, v => { float y = t.Y(v); g.DrawLine(Current, t.Area.Left, y, t.Area.Right, y); }, t.YMin, t.YMax);
        }

        private Pen Current;

        private void DrawLines(Graphics g, double[] ticks, bool fine, Action<double> line, double min, double max)
        {
            if (fine && ticks.Length > 1)
            {
                Current = MinorGridPen;
                double step = (ticks[1] - ticks[0]) / 2;
                for (double v = ticks[0] - step; v <= max; v += step * 2)
                    if (v >= min) line(v);
            }
            Current = MajorGridPen;
            foreach (double v in ticks) line(v);
        }
    }

    public class LinePlot : IDrawable, IDataPlot
    {
        public Pen Pen { get; set; } = new Pen(Color.Black);
        public Color Color { get { return Pen.Color; } set { Pen.Color = value; } }
        public bool Shadow { get; set; }
        public Color ShadowColor { get; set; } = Color.FromArgb(100, 100, 100);
        public Point ShadowOffset { get; set; } = new Point(1, 1);
        public bool ShowInLegend { get; set; } = true;
        public string Label { get; set; } = "";
        public object DataSource { get; set; }
        public string AbscissaData { get; set; }
        public string OrdinateData { get; set; }

        List<PointD> IDataPlot.GetPoints(out bool xIsDate)
        {
            return DataReader.Read(DataSource, AbscissaData, OrdinateData, out xIsDate);
        }

        internal PointF[] PixelPoints(Transform t)
        {
            bool isDate;
            var points = ((IDataPlot)this).GetPoints(out isDate);
            var pixels = new PointF[points.Count];
            for (int i = 0; i < points.Count; i++) pixels[i] = new PointF(t.X(points[i].X), t.Y(points[i].Y));
            return pixels;
        }

        void IPaintable.Paint(Graphics g, Transform t)
        {
            PointF[] pixels = PixelPoints(t);
            if (pixels.Length < 2) return;
            if (Shadow)
            {
                using (var shadowPen = (Pen)Pen.Clone())
                {
                    shadowPen.Color = ShadowColor;
                    var shadow = Array.ConvertAll(pixels, p => new PointF(p.X + ShadowOffset.X, p.Y + ShadowOffset.Y));
                    g.DrawLines(shadowPen, shadow);
                }
            }
            g.DrawLines(Pen, pixels);
        }

        void IDataPlot.PaintLegendSymbol(Graphics g, RectangleF box)
        {
            float y = box.Top + box.Height / 2;
            g.DrawLine(Pen, box.Left, y, box.Right, y);
        }
    }

    /// <summary>Shades the area between two line plots.</summary>
    public class FilledRegion : IDrawable, IPaintable
    {
        private readonly LinePlot _first;
        private readonly LinePlot _second;

        public FilledRegion(LinePlot lp1, LinePlot lp2)
        {
            _first = lp1;
            _second = lp2;
        }

        void IPaintable.Paint(Graphics g, Transform t)
        {
            PointF[] a = _first.PixelPoints(t);
            PointF[] b = _second.PixelPoints(t);
            if (a.Length + b.Length < 3) return;
            Array.Reverse(b);
            var polygon = new PointF[a.Length + b.Length];
            a.CopyTo(polygon, 0);
            b.CopyTo(polygon, a.Length);
            using (var brush = new SolidBrush(Color.FromArgb(128, _first.Color)))
                g.FillPolygon(brush, polygon);
        }
    }

    public class Marker
    {
        public enum MarkerType { FlagUp, TriangleUp }

        internal MarkerType Type { get; }
        internal int Size { get; }
        internal Pen Pen { get; }

        public Marker(MarkerType type, int size, Pen pen)
        {
            Type = type;
            Size = size;
            Pen = pen;
        }

        internal void Draw(Graphics g, float x, float y)
        {
            float s = Size;
            switch (Type)
            {
                case MarkerType.FlagUp:
                    g.DrawLine(Pen, x, y, x, y - s * 2);
                    g.DrawPolygon(Pen, new[] { new PointF(x, y - s * 2), new PointF(x + s, y - s * 1.5f), new PointF(x, y - s) });
                    break;
                case MarkerType.TriangleUp:
                    g.DrawPolygon(Pen, new[] { new PointF(x - s / 2, y + s / 2), new PointF(x, y - s / 2), new PointF(x + s / 2, y + s / 2) });
                    break;
            }
        }
    }

    public class PointPlot : IDrawable, IDataPlot
    {
        public Marker Marker { get; set; } = new Marker(Marker.MarkerType.TriangleUp, 6, new Pen(Color.Black));
        public bool ShowInLegend { get; set; } = true;
        public string Label { get; set; } = "";
        public object DataSource { get; set; }
        public string AbscissaData { get; set; }
        public string OrdinateData { get; set; }

        List<PointD> IDataPlot.GetPoints(out bool xIsDate)
        {
            return DataReader.Read(DataSource, AbscissaData, OrdinateData, out xIsDate);
        }

        void IPaintable.Paint(Graphics g, Transform t)
        {
            bool isDate;
            foreach (PointD p in ((IDataPlot)this).GetPoints(out isDate)) Marker.Draw(g, t.X(p.X), t.Y(p.Y));
        }

        void IDataPlot.PaintLegendSymbol(Graphics g, RectangleF box)
        {
            Marker.Draw(g, box.Left + box.Width / 2, box.Top + box.Height / 2 + Marker.Size / 2f);
        }
    }

    public class LegendBase
    {
        public enum BorderType { None, Line }

        public BorderType BorderStyle { get; set; } = BorderType.Line;
        public Font Font { get; set; } = new Font(FontFamily.GenericSansSerif, 8f);
        public Color TextColor { get; set; } = Color.Black;
        public int NumberItemsVertically { get; set; } = -1;
    }

    public class Legend : LegendBase
    {
        public enum Placement { Inside, Outside }

        public Placement HorizontalEdgePlacement { get; set; } = Placement.Outside;
        public Placement VerticalEdgePlacement { get; set; } = Placement.Inside;
        public int XOffset { get; set; }
        public int YOffset { get; set; }
        internal PlotSurface2D.XAxisPosition XAxisAttached = PlotSurface2D.XAxisPosition.Top;
        internal PlotSurface2D.YAxisPosition YAxisAttached = PlotSurface2D.YAxisPosition.Right;

        public void AttachTo(PlotSurface2D.XAxisPosition xAxisPosition, PlotSurface2D.YAxisPosition yAxisPosition)
        {
            XAxisAttached = xAxisPosition;
            YAxisAttached = yAxisPosition;
        }

        internal SizeF Measure(Graphics g, List<IDataPlot> items)
        {
            if (items.Count == 0) return SizeF.Empty;
            int rows = NumberItemsVertically > 0 ? Math.Min(NumberItemsVertically, items.Count) : items.Count;
            int columns = (items.Count + rows - 1) / rows;
            float width = 0;
            foreach (var item in items) width = Math.Max(width, g.MeasureString(item.Label, Font).Width);
            float lineHeight = Font.GetHeight(g) + 2;
            return new SizeF(columns * (width + LineLength + 10), rows * lineHeight + 4);
        }

        private const float LineLength = 20;

        internal void Draw(Graphics g, List<IDataPlot> items, PointF origin)
        {
            SizeF size = Measure(g, items);
            if (size.IsEmpty) return;
            int rows = NumberItemsVertically > 0 ? Math.Min(NumberItemsVertically, items.Count) : items.Count;
            float lineHeight = Font.GetHeight(g) + 2;
            float columnWidth = size.Width / ((items.Count + rows - 1) / rows);
            using (var brush = new SolidBrush(TextColor))
            {
                for (int i = 0; i < items.Count; i++)
                {
                    float x = origin.X + (i / rows) * columnWidth + 2;
                    float y = origin.Y + (i % rows) * lineHeight + 2;
                    items[i].PaintLegendSymbol(g, new RectangleF(x, y, LineLength, lineHeight));
                    g.DrawString(items[i].Label, Font, brush, x + LineLength + 4, y);
                }
            }
            if (BorderStyle == BorderType.Line)
                using (var pen = new Pen(TextColor)) g.DrawRectangle(pen, origin.X, origin.Y, size.Width, size.Height);
        }
    }

    public class Axis
    {
        public Font LabelFont { get; set; } = new Font(FontFamily.GenericSansSerif, 8f);
        public Color Color { get; set; } = Color.Black;
        public string Label { get; set; } = "";
        /// <summary>NaN leaves the end of the axis to the data.</summary>
        public double WorldMin { get; set; } = double.NaN;
        public double WorldMax { get; set; } = double.NaN;
        /// <summary>A composite format such as "{0:N1}" for tick labels.</summary>
        public string NumberFormat { get; set; }

        internal bool IsDate;

        /// <summary>Rounds the range out to nice tick steps and returns the ticks inside it.</summary>
        internal double[] Ticks(ref double min, ref double max, bool extend)
        {
            double step = IsDate ? DateStep(max - min) : NiceStep((max - min) / 5);
            if (extend)
            {
                if (double.IsNaN(WorldMin)) min = Math.Floor(min / step) * step;
                if (double.IsNaN(WorldMax)) max = Math.Ceiling(max / step) * step;
            }
            var ticks = new List<double>();
            for (double v = Math.Ceiling(min / step) * step; v <= max + step * 1e-9; v += step) ticks.Add(v);
            return ticks.ToArray();
        }

        internal string Format(double value, double range)
        {
            if (IsDate)
            {
                var date = new DateTime((long)value);
                if (range <= TimeSpan.TicksPerDay) return date.ToString("HH:mm", CultureInfo.CurrentCulture);
                if (range <= 7 * TimeSpan.TicksPerDay) return date.ToString("dd MMM HH:mm", CultureInfo.CurrentCulture);
                return date.ToString("dd MMM", CultureInfo.CurrentCulture);
            }
            if (Math.Abs(value) < 1e-10 * Math.Max(1, range)) value = 0;
            if (!string.IsNullOrEmpty(NumberFormat)) return string.Format(CultureInfo.CurrentCulture, NumberFormat, value);
            return value.ToString("G6", CultureInfo.CurrentCulture);
        }

        private static double NiceStep(double rough)
        {
            if (rough <= 0 || double.IsNaN(rough) || double.IsInfinity(rough)) return 1;
            double magnitude = Math.Pow(10, Math.Floor(Math.Log10(rough)));
            double fraction = rough / magnitude;
            double nice = fraction <= 1 ? 1 : fraction <= 2 ? 2 : fraction <= 5 ? 5 : 10;
            return nice * magnitude;
        }

        private static readonly long[] DateSteps =
        {
            TimeSpan.TicksPerMinute, 5 * TimeSpan.TicksPerMinute, 10 * TimeSpan.TicksPerMinute,
            15 * TimeSpan.TicksPerMinute, 30 * TimeSpan.TicksPerMinute, TimeSpan.TicksPerHour,
            2 * TimeSpan.TicksPerHour, 3 * TimeSpan.TicksPerHour, 6 * TimeSpan.TicksPerHour,
            12 * TimeSpan.TicksPerHour, TimeSpan.TicksPerDay, 2 * TimeSpan.TicksPerDay,
            7 * TimeSpan.TicksPerDay, 14 * TimeSpan.TicksPerDay, 30 * TimeSpan.TicksPerDay,
        };

        private static double DateStep(double range)
        {
            foreach (long step in DateSteps)
                if (range / step <= 6) return step;
            return NiceStep(range / 5 / DateSteps[DateSteps.Length - 1]) * DateSteps[DateSteps.Length - 1];
        }
    }

    /// <summary>Lays out and draws everything added to it onto a Graphics.</summary>
    public class PlotSurface2D
    {
        public enum XAxisPosition { Top, Bottom }
        public enum YAxisPosition { Left, Right }

        private readonly List<IDrawable> _drawables = new List<IDrawable>();

        public Color BackColor { get; set; } = Color.White;
        public SmoothingMode SmoothingMode { get; set; } = SmoothingMode.None;
        public string Title { get; set; } = "";
        public Color TitleColor { get; set; } = Color.Black;
        public Font TitleFont { get; set; } = new Font(FontFamily.GenericSansSerif, 10f);
        public Axis XAxis1 { get; } = new Axis();
        public Axis YAxis1 { get; } = new Axis();
        public Legend Legend { get; set; }

        public void Add(IDrawable drawable)
        {
            _drawables.Add(drawable);
        }

        internal void Draw(Graphics g, Rectangle bounds)
        {
            g.SmoothingMode = SmoothingMode;
            using (var back = new SolidBrush(BackColor)) g.FillRectangle(back, bounds);

            var plots = new List<IDataPlot>();
            double xMin = double.MaxValue, xMax = double.MinValue, yMin = double.MaxValue, yMax = double.MinValue;
            bool xIsDate = false;
            foreach (IDrawable d in _drawables)
            {
                if (!(d is IDataPlot plot)) continue;
                plots.Add(plot);
                bool isDate;
                foreach (PointD p in plot.GetPoints(out isDate))
                {
                    xMin = Math.Min(xMin, p.X); xMax = Math.Max(xMax, p.X);
                    yMin = Math.Min(yMin, p.Y); yMax = Math.Max(yMax, p.Y);
                }
                xIsDate |= isDate;
            }
            if (xMin > xMax) { xMin = 0; xMax = 1; yMin = 0; yMax = 1; }
            if (!double.IsNaN(YAxis1.WorldMin)) yMin = YAxis1.WorldMin;
            if (!double.IsNaN(YAxis1.WorldMax)) yMax = YAxis1.WorldMax;
            if (!double.IsNaN(XAxis1.WorldMin)) xMin = XAxis1.WorldMin;
            if (!double.IsNaN(XAxis1.WorldMax)) xMax = XAxis1.WorldMax;
            if (xMax <= xMin) xMax = xMin + (xIsDate ? TimeSpan.TicksPerHour : 1);
            if (yMax <= yMin) yMax = yMin + 1;
            XAxis1.IsDate = xIsDate;
            YAxis1.IsDate = false;
            double[] xTicks = XAxis1.Ticks(ref xMin, ref xMax, false);
            double[] yTicks = YAxis1.Ticks(ref yMin, ref yMax, true);

            // Space around the plot area: title on top, Y labels left, X labels and legend below.
            float titleHeight = string.IsNullOrEmpty(Title) ? 0 : g.MeasureString(Title, TitleFont).Height + 4;
            float yLabelWidth = 0;
            foreach (double v in yTicks) yLabelWidth = Math.Max(yLabelWidth, g.MeasureString(YAxis1.Format(v, yMax - yMin), YAxis1.LabelFont).Width);
            float yAxisTitle = string.IsNullOrEmpty(YAxis1.Label) ? 0 : YAxis1.LabelFont.GetHeight(g) + 4;
            float xLabelHeight = XAxis1.LabelFont.GetHeight(g) + 6;
            float xAxisTitle = string.IsNullOrEmpty(XAxis1.Label) ? 0 : XAxis1.LabelFont.GetHeight(g) + 4;
            var legendItems = plots.FindAll(p => p.ShowInLegend && !string.IsNullOrEmpty(p.Label));
            SizeF legendSize = Legend == null ? SizeF.Empty : Legend.Measure(g, legendItems);
            float legendBelow = Legend != null && Legend.XAxisAttached == XAxisPosition.Bottom && Legend.VerticalEdgePlacement == Legend.Placement.Outside
                ? legendSize.Height + Legend.YOffset : 0;

            float left = bounds.Left + 6 + yAxisTitle + yLabelWidth + 4;
            float top = bounds.Top + 6 + titleHeight;
            float right = bounds.Right - 10;
            float bottom = bounds.Bottom - 6 - xLabelHeight - xAxisTitle - legendBelow;
            if (bottom - top < 10) bottom = top + 10;
            if (right - left < 10) right = left + 10;
            var t = new Transform { Area = RectangleF.FromLTRB(left, top, right, bottom), XMin = xMin, XMax = xMax, YMin = yMin, YMax = yMax };

            foreach (IDrawable d in _drawables)
            {
                if (d is Grid grid) { grid.XTicks = xTicks; grid.YTicks = yTicks; }
                var paintable = d as IPaintable;
                if (paintable == null) continue;
                Region clip = g.Clip;
                g.SetClip(t.Area);
                paintable.Paint(g, t);
                g.Clip = clip;
            }

            DrawAxes(g, t, xTicks, yTicks, bounds);

            if (titleHeight > 0)
                using (var brush = new SolidBrush(TitleColor))
                {
                    SizeF size = g.MeasureString(Title, TitleFont);
                    g.DrawString(Title, TitleFont, brush, bounds.Left + (bounds.Width - size.Width) / 2, bounds.Top + 4);
                }

            if (Legend != null && legendItems.Count > 0)
            {
                float lx = Legend.YAxisAttached == YAxisPosition.Left ? t.Area.Left + Legend.XOffset : t.Area.Right - legendSize.Width - Legend.XOffset;
                float ly;
                if (Legend.XAxisAttached == XAxisPosition.Bottom)
                    ly = Legend.VerticalEdgePlacement == Legend.Placement.Outside ? bounds.Bottom - 6 - legendSize.Height : t.Area.Bottom - legendSize.Height - Legend.YOffset;
                else
                    ly = t.Area.Top + Legend.YOffset;
                Legend.Draw(g, legendItems, new PointF(lx, ly));
            }
        }

        private void DrawAxes(Graphics g, Transform t, double[] xTicks, double[] yTicks, Rectangle bounds)
        {
            RectangleF a = t.Area;
            using (var xPen = new Pen(XAxis1.Color))
            using (var yPen = new Pen(YAxis1.Color))
            using (var xBrush = new SolidBrush(XAxis1.Color))
            using (var yBrush = new SolidBrush(YAxis1.Color))
            {
                g.DrawLine(xPen, a.Left, a.Bottom, a.Right, a.Bottom);
                g.DrawLine(yPen, a.Left, a.Top, a.Left, a.Bottom);
                foreach (double v in xTicks)
                {
                    float x = t.X(v);
                    g.DrawLine(xPen, x, a.Bottom, x, a.Bottom + 3);
                    string text = XAxis1.Format(v, t.XMax - t.XMin);
                    SizeF size = g.MeasureString(text, XAxis1.LabelFont);
                    g.DrawString(text, XAxis1.LabelFont, xBrush, x - size.Width / 2, a.Bottom + 4);
                }
                foreach (double v in yTicks)
                {
                    float y = t.Y(v);
                    g.DrawLine(yPen, a.Left - 3, y, a.Left, y);
                    string text = YAxis1.Format(v, t.YMax - t.YMin);
                    SizeF size = g.MeasureString(text, YAxis1.LabelFont);
                    g.DrawString(text, YAxis1.LabelFont, yBrush, a.Left - 4 - size.Width, y - size.Height / 2);
                }
                if (!string.IsNullOrEmpty(XAxis1.Label))
                {
                    SizeF size = g.MeasureString(XAxis1.Label, XAxis1.LabelFont);
                    g.DrawString(XAxis1.Label, XAxis1.LabelFont, xBrush, a.Left + (a.Width - size.Width) / 2, a.Bottom + 4 + XAxis1.LabelFont.GetHeight(g) + 4);
                }
                if (!string.IsNullOrEmpty(YAxis1.Label))
                {
                    SizeF size = g.MeasureString(YAxis1.Label, YAxis1.LabelFont);
                    GraphicsState state = g.Save();
                    g.TranslateTransform(bounds.Left + 4, a.Top + (a.Height + size.Width) / 2);
                    g.RotateTransform(-90);
                    g.DrawString(YAxis1.Label, YAxis1.LabelFont, yBrush, 0, 0);
                    g.Restore(state);
                }
            }
        }
    }
}

namespace NPlot.Bitmap
{
    /// <summary>A plot surface that draws into its own bitmap.</summary>
    public class PlotSurface2D : NPlot.PlotSurface2D
    {
        private readonly System.Drawing.Bitmap _bitmap;

        public PlotSurface2D(int width, int height)
        {
            _bitmap = new System.Drawing.Bitmap(width, height, PixelFormat.Format32bppArgb);
        }

        /// <summary>Draws everything added so far into the bitmap.</summary>
        public void Refresh()
        {
            using (Graphics g = Graphics.FromImage(_bitmap))
                Draw(g, new Rectangle(0, 0, _bitmap.Width, _bitmap.Height));
        }

        public MemoryStream ToStream(ImageFormat imageFormat)
        {
            var stream = new MemoryStream();
            _bitmap.Save(stream, imageFormat);
            stream.Position = 0;
            return stream;
        }
    }
}
