// Stands in for the 2D chart ActiveX control (coclass CalterixChart2D.Chart2DClass) that
// AxCalterixChart2D.AxChart2D hosts. It keeps the points and axis titles the program sets
// (ChartGroups(1).Data.NumPoints(s), .X(s, p), .Y(s, p), ChartArea.Axes(n).Title.Text) and draws
// each series as a line, leaving out NaN points. Members nothing calls throw
// NotSupportedException.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CalterixChart2D;

namespace Stubs.ActiveX
{
    /// <summary>
    /// Keeps the chart's data in plain lists and draws it itself. Setting
    /// ChartGroups(1).Data.NumPoints, X or Y goes through ChartData2D, which adds series as needed
    /// and then calls the Changed callback the control passed in. Setting a point past the end pads
    /// the series with 0,0 points; for example, setting X(1, 3) on an empty series also gives
    /// points 1 and 2 at 0,0, and they are drawn. Setting NumPoints lower cuts points off the end.
    /// ChartGroups accepts only index 1. Draw drops points with a NaN coordinate and series left
    /// empty, then scales the rest into the plot box from the minimum and maximum over all series.
    /// A flat range is widened by 1 on each side, so if every Y is 5 the axis runs from 4 to 6.
    /// Series take their colours in turn from a list of five. The click and mouse overrides pass
    /// each event to Fire.
    /// </summary>
    [Guid("92D71E93-25A8-11CF-A640-9986B64D9618")]
    public class Chart2DControl : ChartControl, _DChart2D
    {
        private static readonly Color[] SeriesColors = { Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple };
        private readonly ChartGroupCollection2D groups;

        public Chart2DControl()
        {
            groups = new ChartGroupCollection2D(Changed);
        }

        public bool IsBatched
        {
            get { return Batched; }
            set { Batched = value; }
        }

        public ChartGroupCollection ChartGroups
        {
            get { return groups; }
        }

        public ChartArea ChartArea
        {
            get { return Area; }
        }

        public bool DrawToFile(string FileName, FormatConstants Format)
        {
            return SaveDrawing(FileName, Format == FormatConstants.oc2dFormatEnhMetafile);
        }

        public bool CopyToClipboard(FormatConstants Format)
        {
            return CopyDrawing(Format == FormatConstants.oc2dFormatEnhMetafile);
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            Fire<_DChart2DEvents>(s => s.Click());
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Fire<_DChart2DEvents>(s => s.MouseDown(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Fire<_DChart2DEvents>(s => s.MouseMove(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            Fire<_DChart2DEvents>(s => s.MouseUp(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        /// <summary>
        /// The plot box with each series of group 1 as a line over the range of all points, the
        /// ends of both ranges, and the titles of Axes(1) below and Axes(2) at the left.
        /// </summary>
        protected override void Draw(Graphics g, Rectangle bounds)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            Rectangle plot = Rectangle.FromLTRB(bounds.Left + 60, bounds.Top + 15, bounds.Right - 20, bounds.Bottom - 45);
            if (plot.Width < 10 || plot.Height < 10)
                return;
            // A NaN value, as a DataArray gives for a missing day, leaves its point out.
            List<List<KeyValuePair<double, double>>> series = groups.Group.Data.Series
                .Select(s => s.X.Select((x, p) => new KeyValuePair<double, double>(x, s.Y[p]))
                    .Where(xy => !double.IsNaN(xy.Key) && !double.IsNaN(xy.Value)).ToList())
                .Where(s => s.Count > 0).ToList();
            double xMin = 0, xMax = 1, yMin = 0, yMax = 1;
            if (series.Count > 0)
            {
                xMin = series.Min(s => s.Min(xy => xy.Key)); xMax = series.Max(s => s.Max(xy => xy.Key));
                yMin = series.Min(s => s.Min(xy => xy.Value)); yMax = series.Max(s => s.Max(xy => xy.Value));
            }
            if (xMax == xMin) { xMin -= 1; xMax += 1; }
            if (yMax == yMin) { yMin -= 1; yMax += 1; }
            Func<double, double, PointF> at = (x, y) => new PointF(
                (float)(plot.Left + (x - xMin) / (xMax - xMin) * plot.Width),
                (float)(plot.Bottom - (y - yMin) / (yMax - yMin) * plot.Height));
            g.DrawRectangle(Pens.Black, plot);
            for (int i = 0; i < series.Count; i++)
            {
                PointF[] points = series[i].Select(xy => at(xy.Key, xy.Value)).ToArray();
                using (Pen pen = new Pen(SeriesColors[i % SeriesColors.Length], 2))
                {
                    if (points.Length > 1)
                        g.DrawLines(pen, points);
                    foreach (PointF p in points)
                        g.FillEllipse(pen.Brush, p.X - 2, p.Y - 2, 4, 4);
                }
            }
            Font font = Font;
            g.DrawString(xMin.ToString("G4"), font, Brushes.Black, plot.Left, plot.Bottom + 2);
            g.DrawString(xMax.ToString("G4"), font, Brushes.Black, plot.Right - g.MeasureString(xMax.ToString("G4"), font).Width, plot.Bottom + 2);
            g.DrawString(yMin.ToString("G4"), font, Brushes.Black, plot.Left - g.MeasureString(yMin.ToString("G4"), font).Width - 2, plot.Bottom - font.Height);
            g.DrawString(yMax.ToString("G4"), font, Brushes.Black, plot.Left - g.MeasureString(yMax.ToString("G4"), font).Width - 2, plot.Top);
            string xTitle = Area.Axes[1].Title.Text, yTitle = Area.Axes[2].Title.Text;
            g.DrawString(xTitle, font, Brushes.Black, plot.Left + (plot.Width - g.MeasureString(xTitle, font).Width) / 2, plot.Bottom + font.Height + 6);
            GraphicsState state = g.Save();
            g.TranslateTransform(bounds.Left + 4, plot.Top + (plot.Height + g.MeasureString(yTitle, font).Width) / 2);
            g.RotateTransform(-90);
            g.DrawString(yTitle, font, Brushes.Black, 0, 0);
            g.Restore(state);
        }

        void _DChart2D.Refresh() { throw new NotSupportedException(); }
        bool _DChart2D.Load(string FileName) { throw new NotSupportedException(); }
        bool _DChart2D.Save(string FileName) { throw new NotSupportedException(); }
        void _DChart2D.CallAction(ActionConstants Action, int XCoord, int YCoord) { throw new NotSupportedException(); }
        bool _DChart2D.DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw new NotSupportedException(); }
        bool _DChart2D.PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw new NotSupportedException(); }
        bool _DChart2D.ShowChartEditorElement(short Element, bool Show) { throw new NotSupportedException(); }
        bool _DChart2D.IsChartEditorElementVisible(short Element) { throw new NotSupportedException(); }
        bool _DChart2D.LoadURL(string URLName) { throw new NotSupportedException(); }
        bool _DChart2D.SaveImageAsJpeg(string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg) { throw new NotSupportedException(); }
        bool _DChart2D.SaveImageAsPng(string FileName, bool Interlace) { throw new NotSupportedException(); }
        void _DChart2D.AboutBox() { throw new NotSupportedException(); }
        Title _DChart2D.Header { get { throw new NotSupportedException(); } }
        Title _DChart2D.Footer { get { throw new NotSupportedException(); } }
        Legend _DChart2D.Legend { get { throw new NotSupportedException(); } }
        Border _DChart2D.Border { get { throw new NotSupportedException(); } }
        Interior _DChart2D.Interior { get { throw new NotSupportedException(); } }
        bool _DChart2D.IsDoubleBuffered { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ChartLabelCollection _DChart2D.ChartLabels { get { throw new NotSupportedException(); } }
        int _DChart2D.ErrorOffset { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        ActionMapCollection _DChart2D.ActionMaps { get { throw new NotSupportedException(); } }
        int _DChart2D.hWnd { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        bool _DChart2D.AllowUserChanges { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        IDataCursor _DChart2D.DataSource { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
        object _DChart2D.ChartDispatch { get { throw new NotSupportedException(); } }
        string _DChart2D.DataPath { get { throw new NotSupportedException(); } set { throw new NotSupportedException(); } }
    }

    /// <summary>
    /// ChartGroups: the chart has one group, ChartGroups(1).
    /// </summary>
    public class ChartGroupCollection2D : ChartGroupCollection
    {
        public ChartGroupCollection2D(Action changed)
        {
            Group = new ChartGroup2D(changed);
        }

        public ChartGroup2D Group { get; }

        public ChartGroup this[object Index]
        {
            get
            {
                if (Convert.ToInt32(Index) != 1)
                    throw new ArgumentOutOfRangeException("Index");
                return Group;
            }
        }

        ChartGroup IChartGroupCollection.get__Item(object Index) { throw new NotSupportedException(); }
    }

    /// <summary>
    /// A chart group; VB reaches its Data late-bound.
    /// </summary>
    public class ChartGroup2D : ChartGroup
    {
        public ChartGroup2D(Action changed)
        {
            Data = new ChartData2D(changed);
        }

        public ChartData2D Data { get; }

        RegionConstants IChartGroup.CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y) { throw new NotSupportedException(); }
        void IChartGroup.DataCoordToCoord(double x, double y, ref int XPixel, ref int YPixel) { throw new NotSupportedException(); }
        RegionConstants IChartGroup.CoordToDataIndex(int XPixel, int YPixel, FocusConstants Focus, ref int Series, ref int Point, ref int Distance) { throw new NotSupportedException(); }
        void IChartGroup.DataIndexToCoord(int Series, int Point, ref int XPixel, ref int YPixel) { throw new NotSupportedException(); }
        Chart2DDataCoordResult IChartGroup.CoordToDataCoordObject(int XPixel, int YPixel) { throw new NotSupportedException(); }
        Chart2DCoordResult IChartGroup.DataCoordToCoordObject(double x, double y) { throw new NotSupportedException(); }
        Chart2DDataIndexResult IChartGroup.CoordToDataIndexObject(int XPixel, int YPixel, short Focus) { throw new NotSupportedException(); }
        Chart2DCoordResult IChartGroup.DataIndexToCoordObject(int Series, int Point) { throw new NotSupportedException(); }
    }

    /// <summary>
    /// The group's data: NumPoints(series), X(series, point) and Y(series, point), all counted
    /// from 1. Setting a point past the end lengthens the series to it.
    /// </summary>
    public class ChartData2D
    {
        private readonly Action changed;

        public ChartData2D(Action changed)
        {
            this.changed = changed;
            NumPoints = new IndexedProperty1(s => Get(s).X.Count, (s, n) => { Get(s).Resize((int)n); changed(); });
            X = new IndexedProperty2((s, p) => Get(s).X[p - 1], (s, p, v) => { Get(s).Resize(Math.Max(p, Get(s).X.Count)); Get(s).X[p - 1] = v; changed(); });
            Y = new IndexedProperty2((s, p) => Get(s).Y[p - 1], (s, p, v) => { Get(s).Resize(Math.Max(p, Get(s).X.Count)); Get(s).Y[p - 1] = v; changed(); });
        }

        internal List<Series2D> Series { get; } = new List<Series2D>();

        public IndexedProperty1 NumPoints { get; }

        public IndexedProperty2 X { get; }

        public IndexedProperty2 Y { get; }

        private Series2D Get(int s)
        {
            if (s < 1)
                throw new ArgumentOutOfRangeException("s");
            while (Series.Count < s)
                Series.Add(new Series2D());
            return Series[s - 1];
        }
    }

    internal class Series2D
    {
        public readonly List<double> X = new List<double>();
        public readonly List<double> Y = new List<double>();

        public void Resize(int n)
        {
            while (X.Count < n) { X.Add(0); Y.Add(0); }
            if (X.Count > n) { X.RemoveRange(n, X.Count - n); Y.RemoveRange(n, Y.Count - n); }
        }
    }
}
