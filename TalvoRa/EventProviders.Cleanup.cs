namespace TalvoRa {
    using System.Runtime.InteropServices;

    internal sealed partial class _IZenlanoVideo_ZenlaliaEvents_EventProvider {

        /// <summary>
        /// The cleanup that Dispose shares: unadvises every tracked sink helper by its cookie,
        /// then lets the connection point go.
        /// </summary>
        public void Finalize() {
            lock (this) {
                if (this.m_ConnectionPoint == null) return;
                foreach (_IZenlanoVideo_ZenlaliaEvents_SinkHelper helper in this.m_aEventSinkHelpers) {
                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                }
                this.m_aEventSinkHelpers.Clear();
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                this.m_ConnectionPoint = null;
            }
        }
    }

    internal sealed partial class _IZenlanoComVideo_ZenlaliaPropEvents_EventProvider {

        /// <summary>
        /// Same cleanup as the video event provider's, for the property-change sinks.
        /// </summary>
        public void Finalize() {
            lock (this) {
                if (this.m_ConnectionPoint == null) return;
                foreach (_IZenlanoComVideo_ZenlaliaPropEvents_SinkHelper helper in this.m_aEventSinkHelpers) {
                    this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                }
                this.m_aEventSinkHelpers.Clear();
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                this.m_ConnectionPoint = null;
            }
        }
    }
}
