namespace TalvoRa {
    using System.Runtime.InteropServices;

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
}
