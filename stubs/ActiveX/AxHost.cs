// Stands in for System.Windows.Forms.AxHost, the host of an ActiveX control, which Mono
// cannot run on Linux. It hosts one of this assembly's chart stand-ins instead: at EndInit it
// creates the control whose Guid is the wrapper's CLSID and docks it inside itself.
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace Stubs.ActiveX
{
    public class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object ocx;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                Value = clsid;
            }

            public string Value { get; }
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(name + " (" + kind + ") needs the control, which is not created yet.")
            {
            }
        }

        public delegate void AboutBoxDelegate();

        /// <summary>
        /// No designer here offers an About box, so the delegate is not kept.
        /// </summary>
        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
        }

        /// <summary>
        /// Connects an event sink to a chart stand-in: the stand-in calls the sink's methods when
        /// its events occur, until Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private ChartControl source;
            private object sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                if (!eventInterface.IsInstanceOfType(sink))
                    throw new InvalidCastException("The sink does not implement " + eventInterface + ".");
                this.source = (ChartControl)source;
                this.sink = sink;
                this.source.Sinks.Add(sink);
            }

            public void Disconnect()
            {
                source.Sinks.Remove(sink);
            }
        }

        /// <summary>
        /// Kept as the designer sets it; the stand-ins start from their defaults, not from a
        /// saved state.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl { get; set; }

        protected object GetOcx()
        {
            return ocx;
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        public void BeginInit()
        {
        }

        /// <summary>
        /// Creates the control stand-in whose Guid equals the CLSID, then lets the wrapper attach
        /// its interface and its sink.
        /// </summary>
        public void EndInit()
        {
            if (ocx != null)
                return;
            Type type = typeof(AxHost).Assembly.GetTypes().First(t =>
                t.IsDefined(typeof(GuidAttribute), false) && new Guid(((GuidAttribute)t.GetCustomAttributes(typeof(GuidAttribute), false)[0]).Value) == clsid);
            Control control = (Control)Activator.CreateInstance(type);
            ocx = control;
            AttachInterfaces();
            CreateSink();
            control.Dock = DockStyle.Fill;
            Controls.Add(control);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && ocx != null)
            {
                DetachSink();
                ocx = null;
            }
            base.Dispose(disposing);
        }
    }
}
