// Stands in for the 3D chart ActiveX control (coclass CybeTix.Chart3DClass) that AxCybeTix.AxChart3D
// hosts. It keeps the elevation grid the program sets (ChartGroups(1).ElevationData.RowCount,
// .ColumnCount, .Value(row, column)) and the chart area's axes, and draws the grid as a wireframe
// seen from its current rotation and elevation, NaN cells left out as holes. ActionMaps keep
// their entries, and CallAction applies the mapped action (rotate, scale, translate, reset) to
// that view. Members nothing calls throw NotSupportedException.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using CybeTix;

namespace Stubs.ActiveX
{
    [Guid("CA888F03-45F5-11CF-80B2-0020AF19EE14")]
    public class Chart3DControl : ChartControl, _DChart3D
    {
        private const int WM_MOUSEMOVE = 0x200;
        private readonly ChartGroupCollection3D groups;
        private readonly ActionMapCollection3D actionMaps = new ActionMapCollection3D();
        private double rotation, elevation, scale;
        private PointF shift;
        private Point last;
        private short button = 1;

        public Chart3DControl()
        {
            groups = new ChartGroupCollection3D(Changed);
            ResetView();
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

        public ActionMapCollection ActionMaps
        {
            get { return actionMaps; }
        }

        public bool DrawToFile(string FileName, FormatConstants Format)
        {
            return SaveDrawing(FileName, Format == FormatConstants.oc3dFormatEnhMetafile);
        }

        public bool CopyToClipboard(FormatConstants Format)
        {
            return CopyDrawing(Format == FormatConstants.oc3dFormatEnhMetafile);
        }

        /// <summary>
        /// CHART3DACTION_MOUSEDOWN, _MOUSEUP and _MOUSEMOVE are looked up in the action maps as the
        /// window message of the last pressed button (left when none was pressed yet), matching
        /// an entry whose Modifier is 0 or that button's MK_ flag; any other action applies
        /// directly. Rotate, scale and translate move the view by the distance from the previous
        /// point: the mouse-down point, or where the last such action ended.
        /// </summary>
        public void CallAction(ActionConstants Action, int XCoord, int YCoord)
        {
            int down = button == 2 ? 0x204 : button == 4 ? 0x207 : 0x201;
            short mk = (short)(button == 4 ? 0x10 : button);
            if (Action == ActionConstants.CHART3DACTION_MOUSEDOWN)
            {
                last = new Point(XCoord, YCoord);
                Action = actionMaps.Find(down, mk);
            }
            else if (Action == ActionConstants.CHART3DACTION_MOUSEUP)
                Action = actionMaps.Find(down + 1, mk);
            else if (Action == ActionConstants.CHART3DACTION_MOUSEMOVE)
                Action = actionMaps.Find(WM_MOUSEMOVE, mk);
            int dx = XCoord - last.X, dy = YCoord - last.Y;
            switch (Action)
            {
                case ActionConstants.oc3dActionRotate:
                    rotation += dx * 0.5;
                    elevation = Math.Max(-90, Math.Min(90, elevation + dy * 0.5));
                    break;
                case ActionConstants.oc3dActionRotateZAxis:
                    rotation += dx * 0.5;
                    break;
                case ActionConstants.oc3dActionScale:
                    scale = Math.Max(0.1, Math.Min(10, scale * Math.Pow(1.01, -dy)));
                    break;
                case ActionConstants.oc3dActionTranslate:
                    shift = new PointF(shift.X + dx, shift.Y + dy);
                    break;
                case ActionConstants.oc3dActionReset:
                    ResetView();
                    break;
                default:
                    return;
            }
            last = new Point(XCoord, YCoord);
            Changed();
        }

        private void ResetView()
        {
            rotation = 30;
            elevation = 30;
            scale = 1;
            shift = PointF.Empty;
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            Fire<_DChart3DEvents>(s => s.Click());
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            button = ButtonOf(e.Button);
            Fire<_DChart3DEvents>(s => s.MouseDown(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            Fire<_DChart3DEvents>(s => s.MouseMove(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            Fire<_DChart3DEvents>(s => s.MouseUp(ButtonOf(e.Button), ShiftOf(ModifierKeys), e.X, e.Y));
        }

        /// <summary>
        /// The grid spans -1..1 in X (columns) and Y (rows) and -1..1 in Z between the Z axis
        /// (Axes(3)) ends, which come from the data unless fixed. It is turned by the rotation
        /// about Z, tilted by the elevation, then zoomed and shifted. The base square, the Z axis
        /// with its ends and title, and the titles of Axes(1) and Axes(2) are drawn with it.
        /// </summary>
        protected override void Draw(Graphics g, Rectangle bounds)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            ElevationData3D data = groups.Group.ElevationData;
            AxisObject zAxis = Area.Axes[3];
            double[] values = data.Cells.Cast<double>().Where(v => !double.IsNaN(v)).ToArray();
            double zMin = zAxis.Min.IsDefault ? (values.Length > 0 ? values.Min() : 0) : zAxis.Min.Value;
            double zMax = zAxis.Max.IsDefault ? (values.Length > 0 ? values.Max() : 1) : zAxis.Max.Value;
            if (zMax <= zMin) zMax = zMin + 1;
            double r = rotation * Math.PI / 180, el = elevation * Math.PI / 180;
            double size = Math.Min(bounds.Width, bounds.Height) * 0.3 * scale;
            float cx = bounds.Left + bounds.Width / 2f + shift.X, cy = bounds.Top + bounds.Height / 2f + shift.Y;
            Func<double, double, double, PointF> at = (x, y, z) =>
            {
                double x1 = x * Math.Cos(r) - y * Math.Sin(r), y1 = x * Math.Sin(r) + y * Math.Cos(r);
                double up = y1 * Math.Sin(el) + z * Math.Cos(el);
                return new PointF((float)(cx + x1 * size), (float)(cy - up * size));
            };
            Func<double, double> zOf = v => Math.Max(-1, Math.Min(1, -1 + 2 * (v - zMin) / (zMax - zMin)));
            g.DrawPolygon(Pens.Gray, new[] { at(-1, -1, -1), at(1, -1, -1), at(1, 1, -1), at(-1, 1, -1) });
            g.DrawLine(Pens.Gray, at(-1, -1, -1), at(-1, -1, 1));
            Font font = Font;
            g.DrawString(zMin.ToString("G4"), font, Brushes.Black, at(-1, -1, -1));
            g.DrawString(zMax.ToString("G4"), font, Brushes.Black, at(-1, -1, 1));
            PointF top = at(-1, -1, 1);
            g.DrawString(zAxis.Title.Text, font, Brushes.Black, top.X, top.Y - font.Height - 2);
            g.DrawString(Area.Axes[1].Title.Text, font, Brushes.Black, at(0, -1.2, -1));
            g.DrawString(Area.Axes[2].Title.Text, font, Brushes.Black, at(1.2, 0, -1));
            int rows = data.Cells.GetLength(0), cols = data.Cells.GetLength(1);
            Func<int, int, double> xOf = (i, n) => n > 1 ? -1 + 2.0 * i / (n - 1) : 0;
            using (Pen pen = new Pen(Color.Blue))
            {
                // A NaN cell is a hole: the lines through it stop on each side.
                Action<List<PointF>> flush = run => { if (run.Count > 1) g.DrawLines(pen, run.ToArray()); run.Clear(); };
                Action<IEnumerable<Point>> drawLine = cells =>
                {
                    var run = new List<PointF>();
                    foreach (Point c in cells)
                    {
                        double v = data.Cells[c.Y, c.X];
                        if (double.IsNaN(v)) flush(run);
                        else run.Add(at(xOf(c.X, cols), xOf(c.Y, rows), zOf(v)));
                    }
                    flush(run);
                };
                for (int i = 0; i < rows; i++)
                    drawLine(Enumerable.Range(0, cols).Select(j => new Point(j, i)));
                for (int j = 0; j < cols; j++)
                    drawLine(Enumerable.Range(0, rows).Select(i => new Point(j, i)));
            }
        }

        /// <summary>
        /// Refresh, Load, Save, DrawToDC, PrintChart, the two chart editor calls, LoadURL, the JPEG
        /// and PNG exports and AboutBox all throw NotSupportedException in this stub, whereas the
        /// real control carries each of them out.
        /// </summary>
        void _DChart3D.Refresh() { throw new NotSupportedException(); }
        bool _DChart3D.Load(string FileName) { throw new NotSupportedException(); }
        bool _DChart3D.Save(string FileName) { throw new NotSupportedException(); }
        bool _DChart3D.DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw new NotSupportedException(); }
        bool _DChart3D.PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height) { throw new NotSupportedException(); }
        bool _DChart3D.ShowChartEditorElement(short Element, bool Show) { throw new NotSupportedException(); }
        bool _DChart3D.IsChartEditorElementVisible(short Element) { throw new NotSupportedException(); }
        bool _DChart3D.LoadURL(string URLName) { throw new NotSupportedException(); }
        bool _DChart3D.SaveImageAsJpeg(string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg) { throw new NotSupportedException(); }
        bool _DChart3D.SaveImageAsPng(string FileName, bool Interlace) { throw new NotSupportedException(); }
        void _DChart3D.AboutBox() { throw new NotSupportedException(); }
    }

    /// <summary>
    /// ChartGroups: the chart has one group, ChartGroups(1).
    /// </summary>
    public class ChartGroupCollection3D : ChartGroupCollection
    {
        public ChartGroupCollection3D(Action changed)
        {
            Group = new ChartGroup3D(changed);
        }

        public ChartGroup3D Group { get; }

        public ChartGroup this[object Index]
        {
            get
            {
                if (Convert.ToInt32(Index) != 1)
                    throw new ArgumentOutOfRangeException("Index");
                return Group;
            }
        }

        /// <summary>
        /// The interface indexer throws NotSupportedException in this stub, whereas the real
        /// collection returns the chart group; here only the public indexer above works, and it
        /// accepts index 1 alone.
        /// </summary>
        ChartGroup IChartGroupCollection.get__Item(object Index) { throw new NotSupportedException(); }
    }

    /// <summary>
    /// A chart group; VB reaches its ElevationData late-bound.
    /// </summary>
    public class ChartGroup3D : ChartGroup
    {
        public ChartGroup3D(Action changed)
        {
            ElevationData = new ElevationData3D(changed);
        }

        public ElevationData3D ElevationData { get; }

        /// <summary>
        /// The group's conversions between pixel coordinates and chart data coordinates or indexes,
        /// DragZValue and SurfaceValue all throw NotSupportedException in this stub, whereas the
        /// real control computes each of them.
        /// </summary>
        RegionConstants IChartGroup.CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z) { throw new NotSupportedException(); }
        void IChartGroup.DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel) { throw new NotSupportedException(); }
        RegionConstants IChartGroup.CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance) { throw new NotSupportedException(); }
        void IChartGroup.DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel) { throw new NotSupportedException(); }
        double IChartGroup.DragZValue(int Row, int Column, int XPixel, int YPixel) { throw new NotSupportedException(); }
        double IChartGroup.SurfaceValue(double x, double y) { throw new NotSupportedException(); }
        Chart3DDataCoordResult IChartGroup.CoordToDataCoordObject(int XPixel, int YPixel) { throw new NotSupportedException(); }
        Chart3DCoordResult IChartGroup.DataCoordToCoordObject(double x, double y, double Z) { throw new NotSupportedException(); }
        Chart3DDataIndexResult IChartGroup.CoordToDataIndexObject(int XPixel, int YPixel) { throw new NotSupportedException(); }
        Chart3DCoordResult IChartGroup.DataIndexToCoordObject(int Row, int Column) { throw new NotSupportedException(); }
    }

    /// <summary>
    /// The elevation grid: RowCount by ColumnCount values, Value(row, column) counted from 1.
    /// Changing a count keeps the values that still fit.
    /// </summary>
    public class ElevationData3D
    {
        private readonly Action changed;

        public ElevationData3D(Action changed)
        {
            this.changed = changed;
            Value = new IndexedProperty2((i, j) => Cells[i - 1, j - 1], (i, j, v) => { Cells[i - 1, j - 1] = v; changed(); });
        }

        internal double[,] Cells { get; private set; } = new double[0, 0];

        public IndexedProperty2 Value { get; }

        public int RowCount
        {
            get { return Cells.GetLength(0); }
            set { Resize(value, ColumnCount); }
        }

        public int ColumnCount
        {
            get { return Cells.GetLength(1); }
            set { Resize(RowCount, value); }
        }

        private void Resize(int rows, int cols)
        {
            double[,] cells = new double[rows, cols];
            for (int i = 0; i < Math.Min(rows, RowCount); i++)
                for (int j = 0; j < Math.Min(cols, ColumnCount); j++)
                    cells[i, j] = Cells[i, j];
            Cells = cells;
            changed();
        }
    }

    /// <summary>
    /// The action maps: entries keyed by message, modifier and key code, each naming an action.
    /// </summary>
    public class ActionMapCollection3D : ActionMapCollection
    {
        private readonly List<ActionMap3D> maps = new List<ActionMap3D>();

        public ActionMap Add(short Message, short Modifier, short KeyCode, short Action)
        {
            maps.RemoveAll(m => m.Message == Message && m.Modifier == Modifier && m.KeyCode == KeyCode);
            ActionMap3D map = new ActionMap3D { Message = Message, Modifier = Modifier, KeyCode = KeyCode, Action = (ActionConstants)Action };
            maps.Add(map);
            return map;
        }

        public void RemoveAll()
        {
            maps.Clear();
        }

        internal ActionConstants Find(int message, short mk)
        {
            ActionMap3D map = maps.FirstOrDefault(m => m.Message == message && (m.Modifier == 0 || m.Modifier == mk));
            return map == null ? ActionConstants.oc3dActionNone : map.Action;
        }

        /// <summary>
        /// Remove, the keyed item lookup and Reset throw NotSupportedException in this stub,
        /// whereas the real collection carries them out on its action map entries.
        /// </summary>
        void IActionMapCollection.Remove(short Message, short Modifier, short KeyCode) { throw new NotSupportedException(); }
        ActionMap IActionMapCollection.get__Item(short Message, short Modifier, short KeyCode) { throw new NotSupportedException(); }
        void IActionMapCollection.Reset() { throw new NotSupportedException(); }
    }

    public class ActionMap3D : ActionMap
    {
        public short Message, Modifier, KeyCode;
        public ActionConstants Action;
    }
}
