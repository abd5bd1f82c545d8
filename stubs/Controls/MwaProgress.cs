// Stand-in for the MWA.Progress library (IProgressCallback, ProgressWindow), written from how
// 003's AnalyzeExecutor, EODWizard/EODExecutor and StepwizeWizard/StepwizeExecutor call it.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace MWA.Progress
{
    /// <summary>What a long job reports to, from any thread.</summary>
    public interface IProgressCallback
    {
        void Begin(int minimum, int maximum);
        void SetText(string text);
        void Increment(int val);
        bool IsAborting { get; }
        void End();
    }

    /// <summary>
    /// A dialog with a label, a progress bar and a Cancel button. The callbacks may come from any
    /// thread, even before the window has a handle: they record the state and post it to the
    /// window's thread, which applies it (and closes the window once End has come).
    /// </summary>
    public class ProgressWindow : Form, IProgressCallback
    {
        readonly Label label = new Label();
        readonly ProgressBar bar = new ProgressBar();
        readonly Button cancelButton = new Button();
        readonly object sync = new object();
        int minimum, maximum = 100, value;
        string text = "";
        bool ended, closed;
        volatile bool aborting;

        public ProgressWindow()
        {
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            MaximizeBox = false;
            MinimizeBox = false;
            ShowInTaskbar = false;
            ClientSize = new Size(360, 110);
            label.SetBounds(12, 12, 336, 20);
            bar.SetBounds(12, 40, 336, 20);
            cancelButton.SetBounds(273, 74, 75, 23);
            cancelButton.Text = "Cancel";
            cancelButton.Click += (s, e) => Close();
            Controls.Add(label);
            Controls.Add(bar);
            Controls.Add(cancelButton);
            CancelButton = cancelButton;
        }

        public void Begin(int minimum, int maximum)
        {
            lock (sync)
            {
                this.minimum = minimum;
                this.maximum = Math.Max(minimum, maximum);
                value = minimum;
            }
            Post();
        }

        public void SetText(string text)
        {
            lock (sync) this.text = text ?? "";
            Post();
        }

        public void Increment(int val)
        {
            lock (sync) value = Math.Min(maximum, Math.Max(minimum, value + val));
            Post();
        }

        public bool IsAborting { get { return aborting; } }

        public void End()
        {
            lock (sync) ended = true;
            Post();
        }

        void Post()
        {
            lock (sync) if (closed) return;
            if (!IsHandleCreated) return; // OnLoad applies the state once the handle exists.
            try { BeginInvoke(new MethodInvoker(Apply)); }
            catch (Exception) { } // the window is going away; the call is dropped
        }

        void Apply()
        {
            bool close;
            lock (sync)
            {
                if (closed) return;
                label.Text = text;
                bar.Minimum = minimum;
                bar.Maximum = maximum;
                bar.Value = value;
                close = ended;
            }
            if (close) Close();
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            BeginInvoke(new MethodInvoker(Apply));
        }

        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            base.OnFormClosing(e);
            lock (sync)
            {
                if (!ended) aborting = true;
                closed = true;
            }
        }
    }
}
