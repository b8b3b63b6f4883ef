// Stand-in for WinForms' AxHost (Mono's cannot make a window): a plain control that hosts the ActiveX control's stand-in.
using System;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace AxHostStandIn
{
    // The ocx stand-in is the non-COM class in the wrapper's referenced assemblies that carries the CLSID as its [Guid].
    public class AxHost : Control, ISupportInitialize
    {
        readonly object ocx;

        public delegate void AboutBoxDelegate();

        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid) => Value = clsid;
            public string Value { get; }
        }

        // Connects the wrapper's event multicaster to the ocx stand-in, which calls the sink's methods.
        public class ConnectionPointCookie
        {
            readonly object source;
            public ConnectionPointCookie(object source, object sink, Type eventInterface) { this.source = source; Advise(sink); }
            public void Disconnect() => Advise(null);
            void Advise(object sink) => source.GetType().GetMethod("Advise").Invoke(source, new[] { sink });
        }

        protected AxHost(string clsid)
        {
            var guid = new Guid(clsid);
            var type = GetType().Assembly.GetReferencedAssemblies().Select(Assembly.Load).Where(a => !a.GlobalAssemblyCache)
                .SelectMany(a => a.GetTypes()).First(t => t.IsClass && !t.IsImport && t.GUID == guid);
            ocx = Activator.CreateInstance(type);
            AttachInterfaces();
            CreateSink();
            if (ocx is Control c) { c.Dock = DockStyle.Fill; Controls.Add(c); }
            else Visible = false;
        }

        public System.Windows.Forms.AxHost.State OcxState { get; set; }
        protected object GetOcx() => ocx;
        protected void SetAboutBoxDelegate(Delegate d) { }
        protected virtual void AttachInterfaces() { }
        protected virtual void CreateSink() { }
        protected virtual void DetachSink() { }
        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); (ocx as Control)?.Focus(); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) DetachSink();
            base.Dispose(disposing);
        }
    }
}
