// Stand-in: the part that every ActiveX control of frmMain.Designer.vb shares (a Control with
// ISupportInitialize and an OcxState). Mono has no ActiveX host, so the stand-ins are plain controls.
using System.ComponentModel;
using System.Windows.Forms;

namespace Stubs
{
    public class StandInControl : Control, ISupportInitialize
    {
        /// <summary>
        /// The designer's saved control state; the stand-ins need none, so it is only held.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public virtual void BeginInit() { }

        public virtual void EndInit() { }
    }
}
