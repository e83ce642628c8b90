/*
 * Exposes an unmanaged COM video capture interface to .NET code through the runtime's interop
 * layer. Each member carries a dispatch ID, and the dual, dispatchable flags let callers use
 * either the vtable or those IDs through IDispatch. Except for the configuration file property,
 * values come back through out or ref parameters, not return values.
 */
namespace TalvoRa {
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  /// <summary>
  /// ComImport and the Guid bind this declaration to an existing COM interface ID. The member order
  /// here defines the vtable layout, so reordering or inserting members would make calls land in
  /// the wrong slots.
  /// </summary>
  [ComImport()]
  [Guid("AAA056CC-A00D-11D5-843A-0040B4117017")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
  public interface IFvxVideo_Zenlalia {
    [DispId(1)]
    void OpenDevice();
    
    [DispId(2)]
    void CloseDevice();
    
    [DispId(3)]
    void GetCaptureType(out int npCaptureType);
    
    [DispId(4)]
    void GetCaptureNum(out int npCaptureNum);
    
    [DispId(5)]
    void SetMode([In()] int nMode);
    
    [DispId(6)]
    void GetMode(out int npMode);
    
    [DispId(7)]
    void SetChannel([In()] int nVideoChannel);
    
    [DispId(8)]
    void GetChannel(out int npVideoChannel);
    
    [DispId(9)]
    void SetVideoOffset([In()] int nVideoOffset);
    
    [DispId(10)]
    void GetVideoOffset(out int npVideoOffset);
    
    [DispId(11)]
    void SetExposureTime([In()] int nExposureTime);
    
    [DispId(12)]
    void GetExposureTime(out int npExposureTime);
    
    [DispId(13)]
    void SetBinarizeMode([In()] int nBinarizeMode);
    
    [DispId(14)]
    void GetBinarizeMode(out int npBinarizeMode);
    
    [DispId(15)]
    void SetSimultaneousGrab([In()] int nSimGrab);
    
    [DispId(16)]
    void GetSimultaneousGrab(out int npSimGrab);
    
    [DispId(17)]
    void SetCameraSpeed([In()] int nCameraSpeed, [In()] int nLineNum);
    
    [DispId(18)]
    void GetCameraSpeed(out int npCameraSpeed, out int npLineNum);
    
    [DispId(19)]
    void SetInterlace([In()] int nInterlace);
    
    [DispId(20)]
    void GetInterlace(out int npInterlace);
    
    [DispId(21)]
    void SetTrigger([In()] int nTrigger);
    
    [DispId(22)]
    void GetTrigger(out int npTrigger);
    
    /// <summary>
    /// The argument is marshalled as a raw IUnknown pointer, so the caller must pass a COM object.
    /// </summary>
    [DispId(23)]
    void GetCaptureSize([In(), MarshalAs(UnmanagedType.IUnknown)] object pSize);
    
    /// <summary>
    /// Unlike most getters here, this one takes ref, so the C# caller must assign the variable
    /// before the call.
    /// </summary>
    [DispId(24)]
    void GetBpp([In()] ref int npBpp);
    
    [DispId(25)]
    void GetImageType(out int npImageType);
    
    [DispId(26)]
    void GetLayerNum([In()] ref int npLayerNum);
    
    [DispId(27)]
    void GrabSync([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(28)]
    void GrabASync([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(29)]
    void GrabASyncStatus();
    
    [DispId(30)]
    void IsValidCaptureMode([In()] int nMode, out bool bpResult);
    
    [DispId(31)]
    void SetBinarizeThreshold([In()] int nThreshold);
    
    [DispId(32)]
    void GetBinarizeThreshold(out int npThreshold);
    
    [DispId(33)]
    void ChangeImageSize([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(34)]
    void GetErrReport(out int pErrorCode);
    
    /// <summary>
    /// The string crosses the interop boundary as a BSTR in both directions, and the runtime
    /// supplies both accessor bodies.
    /// </summary>
    [DispId(35)]
    string VideoConfFile {
      [DispId(35)]
      [return: MarshalAs(UnmanagedType.BStr)]
      [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
      get;
      [DispId(35)]
      [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
      [param: In()]
      [param: MarshalAs(UnmanagedType.BStr)]
      set;
    }
  }
}
