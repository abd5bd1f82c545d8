// Stand-in for the DividerPanel control (DividerPanel.DividerPanel), written from how 003's
// R2ChartPanel.Designer.vb uses it: a Panel drawn with a 3D line on its BorderSide.
using System.Windows.Forms;

namespace DividerPanel
{
    public class DividerPanel : Panel
    {
        Border3DSide borderSide = Border3DSide.Bottom;

        public DividerPanel()
        {
            SetStyle(ControlStyles.ResizeRedraw, true);
        }

        public Border3DSide BorderSide
        {
            get { return borderSide; }
            set { borderSide = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Etched, borderSide);
        }
    }
}
