// Stand-in for the SourceGrid2 grid library (Grid, Cells.Real.Cell/ColumnHeader,
// DataModels.DataModelBase, VisualModels.IVisualModel/Common and the Grid's enums), written from
// how 003's R2ChartPanel, EODResultGridPanel and SelectedFactorsPanel call it. A read-only grid
// that draws each cell's Value as text.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using SourceGrid2.Cells.Real;
using Alignment = SourceLibrary.Drawing.ContentAlignment;

namespace SourceGrid2
{
    /// <summary>
    /// Each of these enums has a single value. Grid keeps a list of cell rows plus lists of row
    /// heights and column widths, and after every size or font change it recomputes the scroll bars
    /// through UpdateView. It paints in two passes, so the fixed rows are drawn over the scrolled
    /// ones. Cells draw their Value as one line of text using Convert.ToString, and ColumnHeader
    /// draws its caption centred on a raised face. AutoStretchRowsToFitHeight, CustomSort,
    /// GridToolTipActive, ContextMenuStyle and SpecialKeys are only stored and never read.
    /// DataModelBase ignores its value type and EnableEdit, so this grid never sorts, shows
    /// tooltips, or edits.
    /// </summary>
    public enum ContextMenuStyle
    {
        None = 0,
    }

    public enum GridSpecialKeys
    {
        Default = 0,
    }

    /// <summary>The rows of a Grid.</summary>
    public class RowCollection
    {
        readonly Grid grid;
        internal RowCollection(Grid grid) { this.grid = grid; }

        /// <summary>Inserts an empty row at index; the rows from index on move down.</summary>
        public void Insert(int index) { grid.InsertRow(index); }
    }

    /// <summary>
    /// A read-only grid of cells. Rows below FixedRows scroll; the fixed rows stay at the top.
    /// </summary>
    public class Grid : Panel
    {
        readonly List<Cell[]> cells = new List<Cell[]>();
        readonly List<int> rowHeights = new List<int>();
        readonly List<int> columnWidths = new List<int>();
        readonly VScrollBar vScroll = new VScrollBar();
        readonly HScrollBar hScroll = new HScrollBar();
        readonly RowCollection rows;
        int fixedRows;

        public Grid()
        {
            rows = new RowCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
            BackColor = SystemColors.Window;
            vScroll.Dock = DockStyle.Right;
            hScroll.Dock = DockStyle.Bottom;
            vScroll.Visible = hScroll.Visible = false;
            vScroll.ValueChanged += (s, e) => Invalidate();
            hScroll.ValueChanged += (s, e) => Invalidate();
            Controls.Add(vScroll);
            Controls.Add(hScroll);
        }

        public int AutoSizeMinHeight { get; set; }
        public int AutoSizeMinWidth { get; set; }
        public bool AutoStretchColumnsToFitWidth { get; set; }
        public bool AutoStretchRowsToFitHeight { get; set; }
        public ContextMenuStyle ContextMenuStyle { get; set; }
        public bool CustomSort { get; set; }
        public bool GridToolTipActive { get; set; }
        public GridSpecialKeys SpecialKeys { get; set; }

        public RowCollection Rows { get { return rows; } }

        public int FixedRows
        {
            get { return fixedRows; }
            set { fixedRows = value; UpdateView(); }
        }

        /// <summary>Growing keeps the cells already set; shrinking drops the last rows.</summary>
        public int RowsCount
        {
            get { return cells.Count; }
            set
            {
                while (cells.Count > value) { cells.RemoveAt(cells.Count - 1); rowHeights.RemoveAt(rowHeights.Count - 1); }
                while (cells.Count < value) InsertRow(cells.Count);
                UpdateView();
            }
        }

        public int ColumnsCount
        {
            get { return columnWidths.Count; }
            set
            {
                for (int r = 0; r < cells.Count; r++)
                {
                    Cell[] row = cells[r];
                    Array.Resize(ref row, value);
                    cells[r] = row;
                }
                while (columnWidths.Count > value) columnWidths.RemoveAt(columnWidths.Count - 1);
                while (columnWidths.Count < value) columnWidths.Add(50);
                UpdateView();
            }
        }

        public void Redim(int rowsCount, int columnsCount)
        {
            ColumnsCount = columnsCount;
            RowsCount = rowsCount;
        }

        public Cell this[int row, int column]
        {
            get { return cells[row][column]; }
            set
            {
                cells[row][column] = value;
                if (value != null) value.Owner = this;
                Invalidate();
            }
        }

        internal void InsertRow(int index)
        {
            cells.Insert(index, new Cell[columnWidths.Count]);
            rowHeights.Insert(index, Font.Height + 6);
            UpdateView();
        }

        /// <summary>Fits every row and column to the text it holds.</summary>
        public new void AutoSize()
        {
            for (int c = 0; c < columnWidths.Count; c++) columnWidths[c] = AutoSizeMinWidth;
            for (int r = 0; r < cells.Count; r++)
            {
                rowHeights[r] = AutoSizeMinHeight;
                for (int c = 0; c < columnWidths.Count; c++)
                {
                    Cell cell = cells[r][c];
                    if (cell == null) continue;
                    Size s = TextRenderer.MeasureText(cell.DisplayText, Font);
                    rowHeights[r] = Math.Max(rowHeights[r], s.Height + 6);
                    columnWidths[c] = Math.Max(columnWidths[c], s.Width + 8);
                }
            }
            UpdateView();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            for (int r = 0; r < rowHeights.Count; r++) rowHeights[r] = Math.Max(rowHeights[r], Font.Height + 6);
            UpdateView();
        }

        protected override void OnResize(EventArgs eventargs)
        {
            base.OnResize(eventargs);
            UpdateView();
        }

        int Sum(List<int> list, int from, int to)
        {
            int s = 0;
            for (int i = from; i < to; i++) s += list[i];
            return s;
        }

        /// <summary>Column widths as drawn: stretched to the width when AutoStretchColumnsToFitWidth.</summary>
        int[] DrawnColumnWidths(int viewWidth)
        {
            int[] w = columnWidths.ToArray();
            int total = Sum(columnWidths, 0, w.Length);
            if (AutoStretchColumnsToFitWidth && w.Length > 0 && total < viewWidth)
            {
                int extra = viewWidth - total;
                for (int c = 0; c < w.Length; c++) w[c] += extra / w.Length + (c < extra % w.Length ? 1 : 0);
            }
            return w;
        }

        /// <summary>Shows the scroll bars the contents need and sets their ranges.</summary>
        void UpdateView()
        {
            Size client = ClientSize;
            int height = Sum(rowHeights, 0, rowHeights.Count);
            int width = Sum(columnWidths, 0, columnWidths.Count);
            bool v = height > client.Height;
            bool h = width > client.Width - (v ? vScroll.Width : 0);
            if (h && !v) v = height > client.Height - hScroll.Height;
            int viewHeight = client.Height - (h ? hScroll.Height : 0);
            int viewWidth = client.Width - (v ? vScroll.Width : 0);
            int fixedHeight = Sum(rowHeights, 0, Math.Min(fixedRows, rowHeights.Count));
            SetRange(vScroll, v, height - fixedHeight, viewHeight - fixedHeight);
            SetRange(hScroll, h, width, viewWidth);
            Invalidate();
        }

        static void SetRange(ScrollBar bar, bool visible, int content, int view)
        {
            bar.Visible = visible;
            if (!visible) { bar.Value = 0; return; }
            view = Math.Max(1, view);
            bar.Minimum = 0;
            bar.Maximum = Math.Max(0, content - 1);
            bar.LargeChange = Math.Min(view, content);
            bar.SmallChange = 16;
            bar.Value = Math.Min(bar.Value, Math.Max(0, content - view));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int viewWidth = ClientSize.Width - (vScroll.Visible ? vScroll.Width : 0);
            int viewHeight = ClientSize.Height - (hScroll.Visible ? hScroll.Height : 0);
            int[] widths = DrawnColumnWidths(viewWidth);
            int fixedCount = Math.Min(fixedRows, cells.Count);
            int fixedHeight = Sum(rowHeights, 0, fixedCount);
            Graphics g = e.Graphics;
            for (int pass = 0; pass < 2; pass++)
            {
                // Scrolled rows first, clipped below the fixed rows; then the fixed rows on top.
                int from = pass == 0 ? fixedCount : 0;
                int to = pass == 0 ? cells.Count : fixedCount;
                int y = pass == 0 ? fixedHeight - vScroll.Value : 0;
                g.SetClip(new Rectangle(0, pass == 0 ? fixedHeight : 0, viewWidth, viewHeight - (pass == 0 ? fixedHeight : 0)));
                for (int r = from; r < to; r++)
                {
                    int x = -hScroll.Value;
                    for (int c = 0; c < widths.Length; c++)
                    {
                        Rectangle rect = new Rectangle(x, y, widths[c], rowHeights[r]);
                        if (rect.IntersectsWith(e.ClipRectangle))
                        {
                            Cell cell = cells[r][c];
                            if (cell != null) cell.Draw(g, rect, Font);
                            using (Pen pen = new Pen(SystemColors.ControlLight))
                                g.DrawRectangle(pen, rect.X, rect.Y, rect.Width - 1, rect.Height - 1);
                        }
                        x += widths[c];
                    }
                    y += rowHeights[r];
                }
            }
            g.ResetClip();
        }
    }
}

namespace SourceGrid2.DataModels
{
    /// <summary>How a cell's value is edited; the stand-in grid never edits.</summary>
    public class DataModelBase
    {
        public DataModelBase(Type valueType) { }

        public bool EnableEdit { get; set; }
    }
}

namespace SourceGrid2.VisualModels
{
    public interface IVisualModel
    {
        Alignment TextAlignment { get; set; }
    }

    public class Common : IVisualModel
    {
        public Common()
        {
            TextAlignment = Alignment.MiddleLeft;
            BackColor = SystemColors.Window;
        }

        public Alignment TextAlignment { get; set; }
        public Color BackColor { get; set; }
    }
}

namespace SourceGrid2.Cells.Real
{
    using SourceGrid2.DataModels;
    using SourceGrid2.VisualModels;

    /// <summary>A cell showing its Value as text, with its visual model's alignment and back colour.</summary>
    public class Cell
    {
        static readonly Common DefaultModel = new Common();

        object value;
        internal readonly IVisualModel VisualModel;
        internal Grid Owner;

        public Cell(object value, DataModelBase dataModel) : this(value, dataModel, DefaultModel) { }

        public Cell(object value, DataModelBase dataModel, IVisualModel visualModel)
        {
            this.value = value;
            VisualModel = visualModel ?? DefaultModel;
        }

        public object Value
        {
            get { return value; }
            set { this.value = value; if (Owner != null) Owner.Invalidate(); }
        }

        internal string DisplayText { get { return Convert.ToString(value); } }

        internal virtual void Draw(Graphics g, Rectangle rect, Font font)
        {
            Common common = VisualModel as Common;
            using (Brush back = new SolidBrush(common != null ? common.BackColor : SystemColors.Window))
                g.FillRectangle(back, rect);
            DrawText(g, rect, font, VisualModel.TextAlignment);
        }

        /// <summary>Draws the text on one line; text too wide is cut with "..." and shown from its start.</summary>
        internal void DrawText(Graphics g, Rectangle rect, Font font, Alignment alignment)
        {
            rect.Inflate(-3, 0);
            string text = DisplayText;
            float width = g.MeasureString(text, font).Width;
            if (width > rect.Width)
            {
                while (text.Length > 0 && g.MeasureString(text + "...", font).Width > rect.Width) text = text.Substring(0, text.Length - 1);
                text += "...";
                width = g.MeasureString(text, font).Width;
                alignment = Alignment.MiddleLeft;
            }
            float x = alignment == Alignment.MiddleCenter ? rect.X + (rect.Width - width) / 2
                : alignment == Alignment.MiddleRight ? rect.Right - width : rect.X;
            float y = rect.Y + (rect.Height - font.GetHeight(g)) / 2;
            g.DrawString(text, font, SystemBrushes.WindowText, x, y);
        }
    }

    /// <summary>A column caption drawn as a raised header.</summary>
    public class ColumnHeader : Cell
    {
        public ColumnHeader(string caption) : base(caption, null) { }

        internal override void Draw(Graphics g, Rectangle rect, Font font)
        {
            g.FillRectangle(SystemBrushes.Control, rect);
            ControlPaint.DrawBorder3D(g, rect, Border3DStyle.RaisedInner);
            DrawText(g, rect, font, Alignment.MiddleCenter);
        }
    }
}

namespace SourceLibrary.Drawing
{
    /// <summary>Where a cell's text sits.</summary>
    public enum ContentAlignment
    {
        MiddleLeft,
        MiddleCenter,
        MiddleRight,
    }
}
