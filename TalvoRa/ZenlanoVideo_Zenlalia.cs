namespace TalvoRa {
    using System.Runtime.InteropServices;

    /// <summary>
    /// The coclass interface: its default interface is IFvxVideo_Zenlalia3 and its events are
    /// _IZenlanoVideo_ZenlaliaEvents, so New on it creates ZenlanoVideo_ZenlaliaClass.
    /// </summary>
    [ComImport()]
    [Guid("C04414DD-C686-4eb9-944F-91407734089C")]
    [CoClass(typeof(ZenlanoVideo_ZenlaliaClass))]
    public interface ZenlanoVideo_Zenlalia : IFvxVideo_Zenlalia3, _IZenlanoVideo_ZenlaliaEvents_Event {
    }
}
