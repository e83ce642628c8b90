namespace TalvoRa {
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// The control's source (event) dispinterface. Its GUID is the one that
    /// _IZenlanoVideo_ZenlaliaEvents_EventProvider.Init looks up; no event members are known.
    /// </summary>
    [ComImport()]
    [Guid("AAA056CE-A00D-11D5-843A-0040B4117017")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IZenlanoVideo_ZenlaliaEvents {
    }

    [ComEventInterface(typeof(_IZenlanoVideo_ZenlaliaEvents), typeof(_IZenlanoVideo_ZenlaliaEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IZenlanoVideo_ZenlaliaEvents_Event {
    }

    /// <summary>
    /// The property-change event dispinterface; its GUID is the one that its provider's Init looks up.
    /// </summary>
    [ComImport()]
    [Guid("5DC2CD41-A0D7-11D5-8448-0040B4117017")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IZenlanoComVideo_ZenlaliaPropEvents {
    }

    [ComEventInterface(typeof(_IZenlanoComVideo_ZenlaliaPropEvents), typeof(_IZenlanoComVideo_ZenlaliaPropEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IZenlanoComVideo_ZenlaliaPropEvents_Event {
    }

    /// <summary>
    /// The coclass interface: its default interface is IFvxVideo_Zenlalia3 and its events are
    /// _IZenlanoVideo_ZenlaliaEvents, so New on it creates ZenlanoVideo_ZenlaliaClass.
    /// </summary>
    [ComImport()]
    [Guid("C04414DD-C686-4eb9-944F-91407734089C")]
    [CoClass(typeof(ZenlanoVideo_ZenlaliaClass))]
    public interface ZenlanoVideo_Zenlalia : IFvxVideo_Zenlalia3, _IZenlanoVideo_ZenlaliaEvents_Event {
    }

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
