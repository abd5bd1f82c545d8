// Stand-in for the Gui.Wizard control library (Wizard, WizardPage, Header, PageEventArgs),
// written from how 003's EODWizard2/EODWizard, StepwizeWizard and TCBM/TCBMWizard call it.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Gui.Wizard
{
    /// <summary>Shows the pages of Pages one at a time above a bar with Back, Next/Finish and Cancel.</summary>
    public class Wizard : UserControl
    {
        /// <summary>
        /// Hosts WizardPage panels above a bottom bar holding Back, Next/Finish and Cancel, and
        /// shows one page at a time, starting with the first page on load. Next raises the current
        /// page's CloseFromNext. On the last page, or on a page marked IsFinishPage, it then ends
        /// the wizard with OK; otherwise it shows the next page and raises that page's
        /// ShowFromNext. Back works the same way toward earlier pages. Ending sets the parent
        /// form's DialogResult, and closes the form only when it is not modal.
        /// </summary>
        const int BarHeight = 48;

        readonly List<WizardPage> pages = new List<WizardPage>();
        readonly Panel bar = new Panel();
        readonly Button backButton = new Button();
        readonly Button nextButton = new Button();
        readonly Button cancelButton = new Button();
        int current = -1;
        bool nextEnabled = true;

        public Wizard()
        {
            bar.Dock = DockStyle.Bottom;
            bar.Height = BarHeight;
            bar.Width = 400;
            bar.Paint += (s, e) => ControlPaint.DrawBorder3D(e.Graphics, bar.ClientRectangle, Border3DStyle.Etched, Border3DSide.Top);
            backButton.Text = "< Back";
            nextButton.Text = "Next >";
            cancelButton.Text = "Cancel";
            int x = bar.Width - 3 * 80 - 16;
            foreach (Button b in new[] { backButton, nextButton, cancelButton })
            {
                b.Size = new Size(75, 23);
                b.Location = new Point(x, (BarHeight - 23) / 2);
                b.Anchor = AnchorStyles.Top | AnchorStyles.Right;
                x += b == nextButton ? 88 : 75;
                bar.Controls.Add(b);
            }
            backButton.Click += (s, e) => Back();
            nextButton.Click += (s, e) => Next();
            cancelButton.Click += (s, e) => EndWizard(DialogResult.Cancel);
            Controls.Add(bar);
        }

        /// <summary>The pages in the order they are shown.</summary>
        public List<WizardPage> Pages { get { return pages; } }

        public bool NextEnabled
        {
            get { return nextEnabled; }
            set { nextEnabled = value; nextButton.Enabled = value; }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            // The bar is docked first (last in the collection), so a page docked Fill takes the rest.
            if (e.Control != bar) bar.SendToBack();
        }

        protected override void OnLoad(EventArgs e)
        {
            if (pages.Count > 0) ShowPage(0);
            base.OnLoad(e);
        }

        void ShowPage(int index)
        {
            current = index;
            foreach (WizardPage p in pages) p.Visible = p == pages[index];
            pages[index].BringToFront();
            bar.SendToBack();
            backButton.Enabled = index > 0;
            nextButton.Enabled = nextEnabled;
            nextButton.Text = IsLast ? "Finish" : "Next >";
        }

        bool IsLast { get { return current == pages.Count - 1 || pages[current].IsFinishPage; } }

        void Next()
        {
            if (current < 0) return;
            bool finish = IsLast;
            pages[current].OnCloseFromNext(new PageEventArgs());
            if (finish)
            {
                EndWizard(DialogResult.OK);
                return;
            }
            ShowPage(current + 1);
            pages[current].OnShowFromNext(EventArgs.Empty);
        }

        void Back()
        {
            if (current <= 0) return;
            pages[current].OnCloseFromBack(new PageEventArgs());
            ShowPage(current - 1);
            pages[current].OnShowFromBack(EventArgs.Empty);
        }

        void EndWizard(DialogResult result)
        {
            Form form = FindForm();
            if (form == null) return;
            form.DialogResult = result;
            if (!form.Modal) form.Close();
        }
    }

    /// <summary>One page of a Wizard; the Wizard raises its events as the user moves.</summary>
    public class WizardPage : Panel
    {
        public bool IsFinishPage { get; set; }

        public event EventHandler<PageEventArgs> CloseFromNext;
        public event EventHandler<PageEventArgs> CloseFromBack;
        public event EventHandler ShowFromNext;
        public event EventHandler ShowFromBack;

        internal void OnCloseFromNext(PageEventArgs e) { if (CloseFromNext != null) CloseFromNext(this, e); }
        internal void OnCloseFromBack(PageEventArgs e) { if (CloseFromBack != null) CloseFromBack(this, e); }
        internal void OnShowFromNext(EventArgs e) { if (ShowFromNext != null) ShowFromNext(this, e); }
        internal void OnShowFromBack(EventArgs e) { if (ShowFromBack != null) ShowFromBack(this, e); }
    }

    public class PageEventArgs : EventArgs
    {
    }

    /// <summary>The band at the top of a page: title, description and an image at the right.</summary>
    public class Header : Control
    {
        string title = "";
        string description = "";
        Image image;

        public Header()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
        }

        protected override Size DefaultSize { get { return new Size(300, 64); } }

        public string Title { get { return title; } set { title = value ?? ""; Invalidate(); } }
        public string Description { get { return description; } set { description = value ?? ""; Invalidate(); } }
        public Image Image { get { return image; } set { image = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle r = ClientRectangle;
            int textRight = r.Right - 8;
            if (image != null)
            {
                int x = r.Right - image.Width - 8;
                e.Graphics.DrawImage(image, x, (r.Height - image.Height) / 2, image.Width, image.Height);
                textRight = x - 8;
            }
            using (Font bold = new Font(Font, FontStyle.Bold))
            {
                TextRenderer.DrawText(e.Graphics, title, bold, new Rectangle(8, 8, textRight - 8, bold.Height + 2), ForeColor, TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                int y = 10 + bold.Height;
                TextRenderer.DrawText(e.Graphics, description, Font, new Rectangle(24, y, textRight - 24, r.Height - y - 2), ForeColor, TextFormatFlags.Left | TextFormatFlags.WordBreak);
            }
            ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Etched, Border3DSide.Bottom);
        }
    }
}
