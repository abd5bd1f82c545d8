// Stands in for what the two ActiveX chart controls (CalterixChart2D's Chart2D and CybeTix's
// Chart3D) have in common: the event connection points, batched redraws, DrawToFile and
// CopyToClipboard, and the chart area with its axes that VB reaches late-bound
// (ChartArea.Axes(n).Title.Text, .Max.Value, .Max.IsDefault, .Min...).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace Stubs.ActiveX
{
    /// <summary>
    /// Base of Chart2DControl and Chart3DControl. Sinks holds what AxHost.ConnectionPointCookie
    /// connects; Fire calls each sink of the given event interface.
    /// </summary>
    public abstract class ChartControl : Control
    {
        internal readonly List<object> Sinks = new List<object>();
        private bool batched;

        protected ChartControl()
        {
            BackColor = Color.White;
            DoubleBuffered = true;
            ResizeRedraw = true;
            Area = new ChartAreaObject(Changed);
        }

        public ChartAreaObject Area { get; }

        /// <summary>
        /// While true, changes do not redraw; setting it back to false redraws once.
        /// </summary>
        protected bool Batched
        {
            get { return batched; }
            set
            {
                batched = value;
                if (!value)
                    Invalidate();
            }
        }

        protected void Changed()
        {
            if (!batched)
                Invalidate();
        }

        protected abstract void Draw(Graphics g, Rectangle bounds);

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Draw(e.Graphics, ClientRectangle);
        }

        protected void Fire<T>(Action<T> call)
        {
            foreach (T sink in Sinks.OfType<T>().ToList())
                call(sink);
        }

        /// <summary>
        /// The VB-style mouse button flags the events carry: 1 left, 2 right, 4 middle.
        /// </summary>
        protected static short ButtonOf(MouseButtons b)
        {
            return (short)(((b & MouseButtons.Left) != 0 ? 1 : 0) | ((b & MouseButtons.Right) != 0 ? 2 : 0) | ((b & MouseButtons.Middle) != 0 ? 4 : 0));
        }

        /// <summary>
        /// The VB-style shift flags: 1 Shift, 2 Ctrl, 4 Alt.
        /// </summary>
        protected static short ShiftOf(Keys k)
        {
            return (short)(((k & Keys.Shift) != 0 ? 1 : 0) | ((k & Keys.Control) != 0 ? 2 : 0) | ((k & Keys.Alt) != 0 ? 4 : 0));
        }

        private Bitmap Render()
        {
            Bitmap bmp = new Bitmap(Math.Max(Width, 1), Math.Max(Height, 1), PixelFormat.Format24bppRgb);
            using (Graphics g = Graphics.FromImage(bmp))
            {
                g.Clear(BackColor);
                Draw(g, new Rectangle(0, 0, bmp.Width, bmp.Height));
            }
            return bmp;
        }

        protected bool SaveDrawing(string fileName, bool emf)
        {
            using (Bitmap bmp = Render())
            {
                if (emf)
                    File.WriteAllBytes(fileName, Emf(bmp));
                else
                    bmp.Save(fileName, ImageFormat.Bmp);
            }
            return true;
        }

        protected bool CopyDrawing(bool emf)
        {
            Bitmap bmp = Render();
            DataObject data = new DataObject(DataFormats.Bitmap, bmp);
            if (emf)
                data.SetData(DataFormats.EnhancedMetafile, new MemoryStream(Emf(bmp)));
            Clipboard.SetDataObject(data, true);
            return true;
        }

        /// <summary>
        /// An enhanced metafile of three records: the header, one EMR_STRETCHDIBITS holding the
        /// bitmap as a DIB (taken from its BMP form without the 14-byte file header), and EOF.
        /// The reference device is 960 pixels to 254 mm, so 96 dpi.
        /// </summary>
        private static byte[] Emf(Bitmap bmp)
        {
            byte[] dib;
            using (MemoryStream bmpStream = new MemoryStream())
            {
                bmp.Save(bmpStream, ImageFormat.Bmp);
                dib = bmpStream.ToArray();
            }
            int offBits = BitConverter.ToInt32(dib, 10);
            int infoSize = offBits - 14;
            int bitsSize = (dib.Length - offBits) & ~3;
            int w = bmp.Width, h = bmp.Height;
            int stretchSize = 80 + infoSize + bitsSize;
            MemoryStream ms = new MemoryStream();
            BinaryWriter o = new BinaryWriter(ms);
            // EMR_HEADER
            o.Write(1); o.Write(108);
            o.Write(0); o.Write(0); o.Write(w - 1); o.Write(h - 1);
            o.Write(0); o.Write(0); o.Write(w * 2540 / 96); o.Write(h * 2540 / 96);
            o.Write(0x464D4520); o.Write(0x10000); o.Write(108 + stretchSize + 20); o.Write(3);
            o.Write((short)1); o.Write((short)0);
            o.Write(0); o.Write(0); o.Write(0);
            o.Write(960); o.Write(960);
            o.Write(254); o.Write(254);
            o.Write(0); o.Write(0); o.Write(0);
            o.Write(254000); o.Write(254000);
            // EMR_STRETCHDIBITS: bounds, dest x/y, source rect, DIB offsets and sizes, DIB_RGB_COLORS, SRCCOPY, dest size
            o.Write(81); o.Write(stretchSize);
            o.Write(0); o.Write(0); o.Write(w - 1); o.Write(h - 1);
            o.Write(0); o.Write(0);
            o.Write(0); o.Write(0); o.Write(w); o.Write(h);
            o.Write(80); o.Write(infoSize); o.Write(80 + infoSize); o.Write(bitsSize);
            o.Write(0); o.Write(0x00CC0020);
            o.Write(w); o.Write(h);
            o.Write(dib, 14, infoSize + bitsSize);
            // EMR_EOF
            o.Write(14); o.Write(20); o.Write(0); o.Write(16); o.Write(20);
            o.Flush();
            return ms.ToArray();
        }
    }

    /// <summary>
    /// The chart area of either chart: Axes(n), counted from 1 (X, Y, and Z on the 3D chart).
    /// </summary>
    public class ChartAreaObject : CalterixChart2D.ChartArea, CybeTix.ChartArea
    {
        public ChartAreaObject(Action changed)
        {
            Axes = new AxisList(changed);
        }

        public AxisList Axes { get; }
    }

    public class AxisList
    {
        private readonly Dictionary<int, AxisObject> axes = new Dictionary<int, AxisObject>();
        private readonly Action changed;

        public AxisList(Action changed)
        {
            this.changed = changed;
        }

        public AxisObject this[int index]
        {
            get
            {
                AxisObject axis;
                if (!axes.TryGetValue(index, out axis))
                    axes[index] = axis = new AxisObject(changed);
                return axis;
            }
        }
    }

    public class AxisObject : CalterixChart2D.Axis, CybeTix.Axis
    {
        public AxisObject(Action changed)
        {
            Title = new TitleObject(changed);
            Max = new AxisBound(changed);
            Min = new AxisBound(changed);
        }

        public TitleObject Title { get; }

        public AxisBound Max { get; }

        public AxisBound Min { get; }
    }

    public class TitleObject
    {
        private readonly Action changed;
        private string text = "";

        public TitleObject(Action changed)
        {
            this.changed = changed;
        }

        public string Text
        {
            get { return text; }
            set { text = value; changed(); }
        }
    }

    /// <summary>
    /// An axis end: IsDefault means the chart takes it from the data; setting Value fixes it.
    /// </summary>
    public class AxisBound
    {
        private readonly Action changed;
        private double value;
        private bool isDefault = true;

        public AxisBound(Action changed)
        {
            this.changed = changed;
        }

        public double Value
        {
            get { return value; }
            set { this.value = value; isDefault = false; changed(); }
        }

        public bool IsDefault
        {
            get { return isDefault; }
            set { isDefault = value; changed(); }
        }
    }

    /// <summary>
    /// A named member with one index, such as NumPoints(series), for VB's late binder: the
    /// property returns this object and the binder uses its default indexer.
    /// </summary>
    public class IndexedProperty1
    {
        private readonly Func<int, double> get;
        private readonly Action<int, double> set;

        public IndexedProperty1(Func<int, double> get, Action<int, double> set)
        {
            this.get = get;
            this.set = set;
        }

        public double this[int i]
        {
            get { return get(i); }
            set { set(i, value); }
        }
    }

    /// <summary>
    /// A named member with two indexes, such as X(series, point) or Value(row, column).
    /// </summary>
    public class IndexedProperty2
    {
        private readonly Func<int, int, double> get;
        private readonly Action<int, int, double> set;

        public IndexedProperty2(Func<int, int, double> get, Action<int, int, double> set)
        {
            this.get = get;
            this.set = set;
        }

        public double this[int i, int j]
        {
            get { return get(i, j); }
            set { set(i, j, value); }
        }
    }
}
