// Stands in for System.Windows.Forms.AxHost, the ActiveX control host, under AxDHTMLEdit.cs: Mono's
// AxHost hosts no control and hangs the form that holds one. This host makes the control from the
// class of this assembly with the control's Guid and docks it inside.
namespace AxDHTMLEDLib
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using DHTMLEDLib;

    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object ocx;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// Set by the designer from the form's resources; the control made here keeps no saved state.
        /// </summary>
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            this.CreateOcx();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            this.CreateOcx();
            base.OnHandleCreated(e);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (this.ocx is Control)
            {
                ((Control)this.ocx).Focus();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.ocx != null)
            {
                this.DetachSink();
            }
            base.Dispose(disposing);
        }

        private void CreateOcx()
        {
            if (this.ocx != null)
            {
                return;
            }
            Type type = Array.Find(typeof(AxHost).Assembly.GetTypes(), t => t.GUID == this.clsid);
            this.ocx = Activator.CreateInstance(type);
            Control control = this.ocx as Control;
            if (control != null)
            {
                control.Dock = DockStyle.Fill;
                this.Controls.Add(control);
            }
            this.AttachInterfaces();
            this.CreateSink();
        }

        protected object GetOcx()
        {
            return this.ocx;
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

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                this.Value = clsid;
            }

            public string Value { get; private set; }
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(string.Format("{0} ({1}): the control has not been created.", name, kind))
            {
            }
        }

        /// <summary>
        /// Connects an event sink to the control, which calls it while connected.
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly DHTMLEditControl source;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                this.source = (DHTMLEditControl)source;
                this.source.Sink = (_DHTMLEditEvents)sink;
            }

            public void Disconnect()
            {
                this.source.Sink = null;
            }
        }
    }
}
