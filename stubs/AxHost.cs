// Stand-in for the Windows Forms ActiveX host (System.Windows.Forms.AxHost), which Mono does not
// have. Being in namespace AxTalvoRa, it is the AxHost that AxTalvoRa.AxFvxVideo_Zenlalia derives
// from. As the real host does when the designer's EndInit brings the control to running, it creates
// the control (here the class of stubs/ whose Guid is the CLSID), then calls AttachInterfaces and
// CreateSink; DetachSink runs when it is disposed.
using System;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace AxTalvoRa
{
    public abstract class AxHost : Stubs.StandInControl
    {
        readonly Guid clsid;
        object ocx;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        /// <summary>
        /// The running control, or null before EndInit.
        /// </summary>
        public object GetOcx()
        {
            return ocx;
        }

        protected virtual void AttachInterfaces() { }

        protected virtual void CreateSink() { }

        protected virtual void DetachSink() { }

        public override void EndInit()
        {
            if (ocx != null) return;
            Type control = typeof(AxHost).Assembly.GetTypes()
                .First(t => t.IsDefined(typeof(GuidAttribute), false) && t.GUID == clsid);
            ocx = Activator.CreateInstance(control);
            AttachInterfaces();
            CreateSink();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && ocx != null) DetachSink();
            base.Dispose(disposing);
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

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " " + name + ": the ActiveX control is not running.") { }
        }

        /// <summary>
        /// Advises the sink on the source's connection point for the event interface; a source
        /// without connection points fails here, as with the real host.
        /// </summary>
        public class ConnectionPointCookie
        {
            readonly IConnectionPoint point;
            readonly int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                Guid iid = eventInterface.GUID;
                ((IConnectionPointContainer)source).FindConnectionPoint(ref iid, out point);
                point.Advise(sink, out cookie);
            }

            public void Disconnect()
            {
                point.Unadvise(cookie);
            }
        }
    }
}
