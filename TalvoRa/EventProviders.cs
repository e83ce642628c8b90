/*
 * Two matching pairs of types connect managed code to COM event sources. Each provider wraps an
 * object cast to IConnectionPointContainer, and Init finds the connection point whose GUID is its
 * event interface's GUID. Each sink helper implements that event interface. Init relies on the
 * container that the constructor set.
 */
namespace TalvoRa {
    
    
    /// <summary>
    /// FHidden keeps the type out of type library browsing, and ClassInterfaceType.None exposes
    /// only the implemented interface to COM.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IZenlanoVideo_ZenlaliaEvents_SinkHelper : _IZenlanoVideo_ZenlaliaEvents {
        
        public int m_dwCookie;
        
        /// <summary>
        /// Only code in this assembly can create sink helpers, although the type itself is public.
        /// </summary>
        internal _IZenlanoVideo_ZenlaliaEvents_SinkHelper() {
            m_dwCookie = 0;
        }
    }
    
    internal sealed partial class _IZenlanoVideo_ZenlaliaEvents_EventProvider : _IZenlanoVideo_ZenlaliaEvents_Event, System.IDisposable {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer
                m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint
                m_ConnectionPoint;
        
        private void Init() {
            // The GUID comes from the interface's type metadata, and the call throws if the
            // container has no matching point.
            System.Guid g = typeof(_IZenlanoVideo_ZenlaliaEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out this.m_ConnectionPoint);
            // A fresh list replaces any earlier one, so calling Init again drops the helpers
            // tracked before.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public _IZenlanoVideo_ZenlaliaEvents_EventProvider(object pContainer) {
            // The cast throws InvalidCastException if the object lacks IConnectionPointContainer,
            // and no lookup happens yet.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pContainer));
        }
        
        public void Dispose() {
            // Cleanup runs here first, then SuppressFinalize stops the garbage collector from
            // running it again.
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _IZenlanoComVideo_ZenlaliaPropEvents_SinkHelper : _IZenlanoComVideo_ZenlaliaPropEvents {
        
        public int m_dwCookie;
        
        internal _IZenlanoComVideo_ZenlaliaPropEvents_SinkHelper() {
            m_dwCookie = 0;
        }
    }
    
    internal sealed partial class _IZenlanoComVideo_ZenlaliaPropEvents_EventProvider : _IZenlanoComVideo_ZenlaliaPropEvents_Event
        , System.IDisposable {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer
                m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint
                m_ConnectionPoint;
        
        private void Init() {
            // This is the same lookup as the first provider, but for the property event interface.
            System.Guid g = typeof(_IZenlanoComVideo_ZenlaliaPropEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out this.m_ConnectionPoint);
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public _IZenlanoComVideo_ZenlaliaPropEvents_EventProvider(object pContainer) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pContainer));
        }
        
        public void Dispose() {
            // As in the first provider, cleanup runs once and finalization is then suppressed.
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
