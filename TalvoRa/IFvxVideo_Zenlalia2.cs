namespace TalvoRa {
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  /// <summary>
  /// Redeclares every base member with "new" and the same DispId so the vtable lists the inherited
  /// slots first, in base order, before the added ones. Removing or reordering them would shift
  /// AD15Open onward to the wrong slots.
  /// </summary>
  [ComImport()]
  [Guid("F3A50931-7659-4AAE-B9DD-4B85D0387042")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
  public interface IFvxVideo_Zenlalia2 : IFvxVideo_Zenlalia {
    
    [DispId(1)]
    new void OpenDevice();
    
    [DispId(2)]
    new void CloseDevice();
    
    [DispId(3)]
    new void GetCaptureType(out int npCaptureType);
    
    [DispId(4)]
    new void GetCaptureNum(out int npCaptureNum);
    
    [DispId(5)]
    new void SetMode([In()] int nMode);
    
    [DispId(6)]
    new void GetMode(out int npMode);
    
    [DispId(7)]
    new void SetChannel([In()] int nVideoChannel);
    
    [DispId(8)]
    new void GetChannel(out int npVideoChannel);
    
    [DispId(9)]
    new void SetVideoOffset([In()] int nVideoOffset);
    
    [DispId(10)]
    new void GetVideoOffset(out int npVideoOffset);
    
    [DispId(11)]
    new void SetExposureTime([In()] int nExposureTime);
    
    [DispId(12)]
    new void GetExposureTime(out int npExposureTime);
    
    [DispId(13)]
    new void SetBinarizeMode([In()] int nBinarizeMode);
    
    [DispId(14)]
    new void GetBinarizeMode(out int npBinarizeMode);
    
    [DispId(15)]
    new void SetSimultaneousGrab([In()] int nSimGrab);
    
    [DispId(16)]
    new void GetSimultaneousGrab(out int npSimGrab);
    
    [DispId(17)]
    new void SetCameraSpeed([In()] int nCameraSpeed, [In()] int nLineNum);
    
    [DispId(18)]
    new void GetCameraSpeed(out int npCameraSpeed, out int npLineNum);
    
    [DispId(19)]
    new void SetInterlace([In()] int nInterlace);
    
    [DispId(20)]
    new void GetInterlace(out int npInterlace);
    
    [DispId(21)]
    new void SetTrigger([In()] int nTrigger);
    
    [DispId(22)]
    new void GetTrigger(out int npTrigger);
    
    [DispId(23)]
    new void GetCaptureSize([In(), MarshalAs(UnmanagedType.IUnknown)] object pSize);
    
    [DispId(24)]
    new void GetBpp([In()] ref int npBpp);
    
    [DispId(25)]
    new void GetImageType(out int npImageType);
    
    [DispId(26)]
    new void GetLayerNum([In()] ref int npLayerNum);
    
    [DispId(27)]
    new void GrabSync([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(28)]
    new void GrabASync([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(29)]
    new void GrabASyncStatus();
    
    [DispId(30)]
    new void IsValidCaptureMode([In()] int nMode, out bool bpResult);
    
    [DispId(31)]
    new void SetBinarizeThreshold([In()] int nThreshold);
    
    [DispId(32)]
    new void GetBinarizeThreshold(out int npThreshold);
    
    [DispId(33)]
    new void ChangeImageSize([In(), MarshalAs(UnmanagedType.IUnknown)] object pIFvxImage);
    
    [DispId(34)]
    new void GetErrReport(out int pErrorCode);
    
    [DispId(35)]
    new string VideoConfFile {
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
    
    /// <summary>
    /// The AD15 members exist only on the second interface. Callers must obtain IFvxVideo_Zenlalia2 to
    /// reach them, because a cast to the base interface does not expose them.
    /// </summary>
    [DispId(36)]
    void AD15Open();
    
    [DispId(37)]
    void AD15Close();
    
    [DispId(38)]
    void AD15GetParam(out int npDir, out int np1stDelay, out int np2ndDelay);
    
    [DispId(39)]
    void AD15SetParam([In()] int nDir, [In()] int n1stDelay, [In()] int n2ndDelay);
  }
}
