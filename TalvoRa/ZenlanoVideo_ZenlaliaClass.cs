#pragma warning disable 1591

namespace TalvoRa
{
    /// <summary>
    /// ComImport together with the Guid attribute makes new on this class create the COM object
    /// registered under that class ID, so the GUID must match the server's registration or
    /// construction throws. FCanCreate marks the class as creatable. ClassInterfaceType.None means
    /// no class interface is generated, so COM sees only the listed interfaces. The
    /// ComSourceInterfaces string is a list of interface names, each ended by a null character,
    /// with an extra null closing the list. It names the event source interface.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("AAA056CD-A00D-11D5-843A-0040B4117017")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("TalvoRa._IZenlanoVideo_ZenlaliaEvents\0\0")]
    public class ZenlanoVideo_ZenlaliaClass : IFvxVideo_Zenlalia3, ZenlanoVideo_Zenlalia, _IZenlanoVideo_ZenlaliaEvents_Event, IFvxVideo_Zenlalia, IFvxVideo_Zenlalia2 {

        // Methods
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OpenDevice();

        /// <summary>
        /// Counterpart of OpenDevice (dispatch ID 1). Both take and return nothing, so a failure
        /// the server reports surfaces through COM interop as an exception rather than as a value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CloseDevice();

        /// <summary>
        /// The out parameter lets a C# caller pass an unassigned variable. The value written into
        /// it comes entirely from the COM server.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetCaptureType(out int npCaptureType);

        /// <summary>
        /// Same out pattern as GetCaptureType. The wrapper does not interpret or range-check the
        /// number it hands back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetCaptureNum(out int npCaptureNum);

        /// <summary>
        /// The mode int goes to the server unchanged. GetMode reads it back, and IsValidCaptureMode
        /// (dispatch ID 30) takes a mode int of the same form and reports a bool for it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetMode([global::System.Runtime.InteropServices.InAttribute()] int nMode);

        /// <summary>
        /// Read side of SetMode; the int is written by the server.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetMode(out int npMode);

        /// <summary>
        /// The channel number is forwarded as is. This wrapper applies no range check, so any limit
        /// is enforced by the server.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetChannel([global::System.Runtime.InteropServices.InAttribute()] int nVideoChannel);

        /// <summary>
        /// Returns the channel through an out int, matching SetChannel above.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetChannel(out int npVideoChannel);

        /// <summary>
        /// Forwards the offset int unchanged; its unit and valid range belong to the server.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetVideoOffset([global::System.Runtime.InteropServices.InAttribute()] int nVideoOffset);

        /// <summary>
        /// Read-back of the value given to SetVideoOffset.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetVideoOffset(out int npVideoOffset);

        /// <summary>
        /// The exposure int is passed straight through; the wrapper attaches no unit to it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetExposureTime([global::System.Runtime.InteropServices.InAttribute()] int nExposureTime);

        /// <summary>
        /// Getter paired with SetExposureTime, using the same out int pattern.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetExposureTime(out int npExposureTime);

        /// <summary>
        /// Binarize mode works alongside SetBinarizeThreshold and GetBinarizeThreshold (dispatch
        /// IDs 31 and 32), which carry the threshold value separately.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetBinarizeMode([global::System.Runtime.InteropServices.InAttribute()] int nBinarizeMode);

        /// <summary>
        /// Reads the mode set by SetBinarizeMode.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetBinarizeMode(out int npBinarizeMode);

        /// <summary>
        /// Forwards one int flag or mode. GetSimultaneousGrab returns it through an out int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetSimultaneousGrab([global::System.Runtime.InteropServices.InAttribute()] int nSimGrab);

        /// <summary>
        /// Read-back for SetSimultaneousGrab.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetSimultaneousGrab(out int npSimGrab);

        /// <summary>
        /// Two values travel together: the camera speed first and the line count second.
        /// GetCameraSpeed returns them in the same order, and COM matches them by position.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetCameraSpeed([global::System.Runtime.InteropServices.InAttribute()] int nCameraSpeed, [global::System.Runtime.InteropServices.InAttribute()] int nLineNum);

        /// <summary>
        /// Out parameters mirror the argument order of SetCameraSpeed, speed first and line number
        /// second.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetCameraSpeed(out int npCameraSpeed, out int npLineNum);

        /// <summary>
        /// Forwards the interlace int unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetInterlace([global::System.Runtime.InteropServices.InAttribute()] int nInterlace);

        /// <summary>
        /// Read side of SetInterlace.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetInterlace(out int npInterlace);

        /// <summary>
        /// Forwards the trigger int unchanged; GetTrigger reads it back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetTrigger([global::System.Runtime.InteropServices.InAttribute()] int nTrigger);

        /// <summary>
        /// Returns the trigger setting through an out int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetTrigger(out int npTrigger);

        /// <summary>
        /// Despite the Get name, the size object is an input marshaled as IUnknown and the method
        /// returns nothing. Any result must therefore come back through the object the caller
        /// supplies.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetCaptureSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pSize);

        /// <summary>
        /// Unlike most getters here, this takes a ref int. C# therefore requires the caller to
        /// assign the variable before the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetBpp([global::System.Runtime.InteropServices.InAttribute()] ref int npBpp);

        /// <summary>
        /// Plain out int getter, unlike the ref form used by GetBpp and GetLayerNum.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetImageType(out int npImageType);

        /// <summary>
        /// Same ref form as GetBpp, so the caller's variable must be definitely assigned before the
        /// call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(26)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetLayerNum([global::System.Runtime.InteropServices.InAttribute()] ref int npLayerNum);

        /// <summary>
        /// The image object is handed to COM as an IUnknown pointer. The method returns nothing, so
        /// the grabbed data can reach the caller only through that object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(27)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GrabSync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Takes the same image parameter as GrabSync. The caller later uses GrabASyncStatus, which
        /// takes and returns nothing, so a status can reach the caller only as a COM failure turned
        /// into an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(28)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GrabASync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Has no parameters and no return value. Whatever it reports arrives only as a failure
        /// result from the server, surfaced as an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(29)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GrabASyncStatus();

        /// <summary>
        /// Takes a mode int and writes the verdict to an out bool. There is no MarshalAs, so the
        /// default bool marshaling for COM calls applies.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void IsValidCaptureMode([global::System.Runtime.InteropServices.InAttribute()] int nMode, out bool bpResult);

        /// <summary>
        /// Forwards the threshold int unchanged; used together with SetBinarizeMode.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(31)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetBinarizeThreshold([global::System.Runtime.InteropServices.InAttribute()] int nThreshold);

        /// <summary>
        /// Reads back the threshold given to SetBinarizeThreshold.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(32)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetBinarizeThreshold(out int npThreshold);

        /// <summary>
        /// Takes an image object as IUnknown and returns nothing. Any resizing shows up only in
        /// that object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ChangeImageSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Returns an error code through an out int. It sits beside the exception path that failing
        /// calls already take.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(34)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetErrReport(out int pErrorCode);

        /// <summary>
        /// The AD15 members (36 through 39) exist in this class and in IFvxVideo_Zenlalia2.
        /// They are not part of IFvxVideo_Zenlalia, so a caller holding only that first
        /// interface cannot reach them.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(36)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AD15Open();

        /// <summary>
        /// Closing counterpart of AD15Open (dispatch ID 36).
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(37)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AD15Close();

        /// <summary>
        /// Writes three values in a fixed order: direction, first delay, then second delay.
        /// AD15SetParam takes them in the same order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(38)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AD15GetParam(out int npDir, out int np1stDelay, out int np2ndDelay);

        /// <summary>
        /// Argument order must stay direction, first delay, second delay to match AD15GetParam and
        /// the COM server's signature.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(39)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AD15SetParam([global::System.Runtime.InteropServices.InAttribute()] int nDir, [global::System.Runtime.InteropServices.InAttribute()] int n1stDelay, [global::System.Runtime.InteropServices.InAttribute()] int n2ndDelay);

        /// <summary>
        /// Takes an image object and a capture count. The related calls ContinuousGrabWait,
        /// GrabCancel, GetContinuousGrabCount and GetContinuousGrabImageNo follow as dispatch IDs
        /// 41 to 44.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(40)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ContinuousGrab([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage, [global::System.Runtime.InteropServices.InAttribute()] int nCaptureNum);

        /// <summary>
        /// One of the few members here that returns an int directly instead of through an out
        /// parameter. The timeout value and the returned number are both interpreted only by the
        /// server.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(41)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int ContinuousGrabWait([global::System.Runtime.InteropServices.InAttribute()] int nTimeout);

        /// <summary>
        /// Forwards a single option int to cancel a grab. The wrapper does not define which values
        /// are accepted.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(42)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GrabCancel([global::System.Runtime.InteropServices.InAttribute()] int nOption);

        /// <summary>
        /// Returns the count as the method result rather than through an out parameter.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(43)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetContinuousGrabCount();

        /// <summary>
        /// Returns an image number directly, in the same way as GetContinuousGrabCount.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(44)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetContinuousGrabImageNo();

        /// <summary>
        /// Returns the line count as an int result and takes no input.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(45)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetLineCount();

        /// <summary>
        /// Takes a bool, unlike the int flags elsewhere. GetReverseDMA reads it back as an out
        /// bool.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(46)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetReverseDMA([global::System.Runtime.InteropServices.InAttribute()] bool bRev);

        /// <summary>
        /// Out bool read-back for SetReverseDMA.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(47)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetReverseDMA(out bool bpRev);

        /// <summary>
        /// Five ints in fixed order: horizontal size, vertical size, horizontal offset, vertical
        /// offset, vertical total size. GetLSCaptureSize returns them in the same order, and
        /// swapping any two would silently pass wrong values.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(48)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetLSCaptureSize([global::System.Runtime.InteropServices.InAttribute()] int nHorzSize, [global::System.Runtime.InteropServices.InAttribute()] int nVertSize, [global::System.Runtime.InteropServices.InAttribute()] int nHOffset, [global::System.Runtime.InteropServices.InAttribute()] int nVOffset, [global::System.Runtime.InteropServices.InAttribute()] int nVertTotalSize);

        /// <summary>
        /// The out parameters follow SetLSCaptureSize's argument order exactly.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(49)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetLSCaptureSize(out int npHorzSize, out int npVertSize, out int npHOffset, out int npVOffset, out int npVertTotalSize);

        /// <summary>
        /// The camera clock comes first and the sampling clock second. GetClock returns them in
        /// that order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(50)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetClock([global::System.Runtime.InteropServices.InAttribute()] int nCameraClock, [global::System.Runtime.InteropServices.InAttribute()] int nSamplingClock);

        /// <summary>
        /// Returns both clock values, camera clock first, matching SetClock.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(51)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetClock(out int npCameraClock, out int npSamplingClock);

        /// <summary>
        /// Forwards the scan rate int unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(52)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetScanRate([global::System.Runtime.InteropServices.InAttribute()] int nScanRate);

        /// <summary>
        /// Read side of SetScanRate.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(53)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetScanRate(out int npScanRate);

        /// <summary>
        /// Forwards the sampling phase int; GetSamplingPhase returns it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(54)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetSamplingPhase([global::System.Runtime.InteropServices.InAttribute()] int nSampling);

        /// <summary>
        /// Out int read-back for SetSamplingPhase.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(55)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetSamplingPhase(out int npSampling);

        /// <summary>
        /// Sets the line-scan input mode. This is separate from the capture mode handled by SetMode
        /// and GetMode.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(56)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetLSInputMode([global::System.Runtime.InteropServices.InAttribute()] int nMode);

        /// <summary>
        /// Reads back the value given to SetLSInputMode.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(57)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetLSInputMode(out int npMode);

        /// <summary>
        /// The encoder settings come as setter and getter pairs through dispatch ID 65. Each pair
        /// passes its ints unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(58)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetEncoderStart([global::System.Runtime.InteropServices.InAttribute()] int nMode);

        /// <summary>
        /// Read side of SetEncoderStart.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(59)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetEncoderStart(out int npMode);

        /// <summary>
        /// Forwards the encoder signal type as an int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(60)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetEncoderSignal([global::System.Runtime.InteropServices.InAttribute()] int nType);

        /// <summary>
        /// Returns the encoder signal type through an out int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(61)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetEncoderSignal(out int npType);

        /// <summary>
        /// The single int is named as a direction. GetEncoderPulse returns it through an out int.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(62)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetEncoderPulse([global::System.Runtime.InteropServices.InAttribute()] int nDir);

        /// <summary>
        /// Read-back for SetEncoderPulse.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(63)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetEncoderPulse(out int npDir);

        /// <summary>
        /// Two register values in order, first then second. GetEncoderCompReg (dispatch ID 65)
        /// returns them in that same order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(64)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetEncoderCompReg([global::System.Runtime.InteropServices.InAttribute()] int nReg1, [global::System.Runtime.InteropServices.InAttribute()] int nReg2);

        [global::System.Runtime.InteropServices.DispIdAttribute(65)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetEncoderCompReg(out int npReg1, out int npReg2);

        #region Explicit interface implementation for interface TalvoRa.IFvxVideo_Zenlalia
        /// <summary>
        /// The explicit implementations in this region are what the runtime binds when the object
        /// is used through IFvxVideo_Zenlalia. Each signature must match that interface
        /// exactly, otherwise the class will not load.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.OpenDevice();

        /// <summary>
        /// Explicit counterpart of the public CloseDevice. A C# call through an IFvxVideo_Zenlalia
        /// reference binds here, not to the public method.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.CloseDevice();

        /// <summary>
        /// Explicit twin of the public GetCaptureType. Any signature change must be made in both
        /// places.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetCaptureType(out int npCaptureType);

        /// <summary>
        /// Interface-bound copy of GetCaptureNum with the same out int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetCaptureNum(out int npCaptureNum);

        /// <summary>
        /// Explicit SetMode for IFvxVideo_Zenlalia. It carries no DispId; dispatch through the
        /// interface relies on the interface's own declaration.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetMode([global::System.Runtime.InteropServices.InAttribute()] int nMode);

        /// <summary>
        /// Explicit GetMode, reached only through an interface reference.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetMode(out int npMode);

        /// <summary>
        /// Explicit SetChannel; the parameter attributes match the public one.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetChannel([global::System.Runtime.InteropServices.InAttribute()] int nVideoChannel);

        /// <summary>
        /// Explicit GetChannel with the same out int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetChannel(out int npVideoChannel);

        /// <summary>
        /// Interface-bound SetVideoOffset.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetVideoOffset([global::System.Runtime.InteropServices.InAttribute()] int nVideoOffset);

        /// <summary>
        /// Interface-bound GetVideoOffset.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetVideoOffset(out int npVideoOffset);

        /// <summary>
        /// Explicit SetExposureTime, paired with the getter below.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetExposureTime([global::System.Runtime.InteropServices.InAttribute()] int nExposureTime);

        /// <summary>
        /// Explicit GetExposureTime.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetExposureTime(out int npExposureTime);

        /// <summary>
        /// Explicit SetBinarizeMode for the first interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetBinarizeMode([global::System.Runtime.InteropServices.InAttribute()] int nBinarizeMode);

        /// <summary>
        /// Explicit GetBinarizeMode.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetBinarizeMode(out int npBinarizeMode);

        /// <summary>
        /// Explicit SetSimultaneousGrab.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetSimultaneousGrab([global::System.Runtime.InteropServices.InAttribute()] int nSimGrab);

        /// <summary>
        /// Explicit GetSimultaneousGrab.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetSimultaneousGrab(out int npSimGrab);

        /// <summary>
        /// Explicit SetCameraSpeed; it keeps the speed-then-line-number order of the public
        /// version.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetCameraSpeed([global::System.Runtime.InteropServices.InAttribute()] int nCameraSpeed, [global::System.Runtime.InteropServices.InAttribute()] int nLineNum);

        /// <summary>
        /// Explicit GetCameraSpeed, with out parameters in the same order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetCameraSpeed(out int npCameraSpeed, out int npLineNum);

        /// <summary>
        /// Explicit SetInterlace.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetInterlace([global::System.Runtime.InteropServices.InAttribute()] int nInterlace);

        /// <summary>
        /// Explicit GetInterlace.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetInterlace(out int npInterlace);

        /// <summary>
        /// Explicit SetTrigger.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetTrigger([global::System.Runtime.InteropServices.InAttribute()] int nTrigger);

        /// <summary>
        /// Explicit GetTrigger.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetTrigger(out int npTrigger);

        /// <summary>
        /// Explicit GetCaptureSize; the size object is still an IUnknown input.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetCaptureSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pSize);

        /// <summary>
        /// Explicit GetBpp keeps the ref form, so callers through the interface must also
        /// initialize the variable.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetBpp([global::System.Runtime.InteropServices.InAttribute()] ref int npBpp);

        /// <summary>
        /// Explicit GetImageType with an out int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetImageType(out int npImageType);

        /// <summary>
        /// Explicit GetLayerNum, again a ref int that must be assigned before the call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetLayerNum([global::System.Runtime.InteropServices.InAttribute()] ref int npLayerNum);

        /// <summary>
        /// Explicit GrabSync; the image object is marshaled as IUnknown as in the public version.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GrabSync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GrabASync, with the same IUnknown image parameter.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GrabASync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GrabASyncStatus, which takes and returns nothing.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GrabASyncStatus();

        /// <summary>
        /// Explicit IsValidCaptureMode with the int input and out bool result.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.IsValidCaptureMode([global::System.Runtime.InteropServices.InAttribute()] int nMode, out bool bpResult);

        /// <summary>
        /// Explicit SetBinarizeThreshold.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.SetBinarizeThreshold([global::System.Runtime.InteropServices.InAttribute()] int nThreshold);

        /// <summary>
        /// Explicit GetBinarizeThreshold.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetBinarizeThreshold(out int npThreshold);

        /// <summary>
        /// Explicit ChangeImageSize taking the image object.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.ChangeImageSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GetErrReport, the last method of this interface's list before its property.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia.GetErrReport(out int pErrorCode);

        /// <summary>
        /// VideoConfFile is reachable only through the two interfaces. The class has no public
        /// property for it, so callers must cast to IFvxVideo_Zenlalia or
        /// IFvxVideo_Zenlalia2 to read or write it.
        /// </summary>
        extern string TalvoRa.IFvxVideo_Zenlalia.VideoConfFile {
            // The getter returns the string marshaled as a BSTR. The runtime converts that COM
            // string into a managed string.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter's value is marshaled in as a BSTR and flows only into the server.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        #endregion
        #region Explicit interface implementation for interface TalvoRa.IFvxVideo_Zenlalia2
        /// <summary>
        /// IFvxVideo_Zenlalia2 repeats every member of the first interface and then adds the
        /// AD15 calls. Its declaration order here mirrors that layout.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.OpenDevice();

        /// <summary>
        /// Explicit CloseDevice for the second interface. It is a separate member from the public
        /// method and from the first interface's copy.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.CloseDevice();

        /// <summary>
        /// Explicit GetCaptureType for IFvxVideo_Zenlalia2.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetCaptureType(out int npCaptureType);

        /// <summary>
        /// Explicit GetCaptureNum for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetCaptureNum(out int npCaptureNum);

        /// <summary>
        /// Explicit SetMode bound through IFvxVideo_Zenlalia2.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetMode([global::System.Runtime.InteropServices.InAttribute()] int nMode);

        /// <summary>
        /// Explicit GetMode for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetMode(out int npMode);

        /// <summary>
        /// Explicit SetChannel for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetChannel([global::System.Runtime.InteropServices.InAttribute()] int nVideoChannel);

        /// <summary>
        /// Explicit GetChannel for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetChannel(out int npVideoChannel);

        /// <summary>
        /// Explicit SetVideoOffset for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetVideoOffset([global::System.Runtime.InteropServices.InAttribute()] int nVideoOffset);

        /// <summary>
        /// Explicit GetVideoOffset for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetVideoOffset(out int npVideoOffset);

        /// <summary>
        /// Explicit SetExposureTime for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetExposureTime([global::System.Runtime.InteropServices.InAttribute()] int nExposureTime);

        /// <summary>
        /// Explicit GetExposureTime for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetExposureTime(out int npExposureTime);

        /// <summary>
        /// Explicit SetBinarizeMode for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetBinarizeMode([global::System.Runtime.InteropServices.InAttribute()] int nBinarizeMode);

        /// <summary>
        /// Explicit GetBinarizeMode for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetBinarizeMode(out int npBinarizeMode);

        /// <summary>
        /// Explicit SetSimultaneousGrab for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetSimultaneousGrab([global::System.Runtime.InteropServices.InAttribute()] int nSimGrab);

        /// <summary>
        /// Explicit GetSimultaneousGrab for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetSimultaneousGrab(out int npSimGrab);

        /// <summary>
        /// Explicit SetCameraSpeed, with speed first and line number second.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetCameraSpeed([global::System.Runtime.InteropServices.InAttribute()] int nCameraSpeed, [global::System.Runtime.InteropServices.InAttribute()] int nLineNum);

        /// <summary>
        /// Explicit GetCameraSpeed, with outs in the same order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetCameraSpeed(out int npCameraSpeed, out int npLineNum);

        /// <summary>
        /// Explicit SetInterlace for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetInterlace([global::System.Runtime.InteropServices.InAttribute()] int nInterlace);

        /// <summary>
        /// Explicit GetInterlace for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetInterlace(out int npInterlace);

        /// <summary>
        /// Explicit SetTrigger for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetTrigger([global::System.Runtime.InteropServices.InAttribute()] int nTrigger);

        /// <summary>
        /// Explicit GetTrigger for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetTrigger(out int npTrigger);

        /// <summary>
        /// Explicit GetCaptureSize with the IUnknown size object as input.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetCaptureSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pSize);

        /// <summary>
        /// Explicit GetBpp; it is still ref, so the caller must assign the variable first.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetBpp([global::System.Runtime.InteropServices.InAttribute()] ref int npBpp);

        /// <summary>
        /// Explicit GetImageType with an out int.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetImageType(out int npImageType);

        /// <summary>
        /// Explicit GetLayerNum; it is ref like GetBpp.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetLayerNum([global::System.Runtime.InteropServices.InAttribute()] ref int npLayerNum);

        /// <summary>
        /// Explicit GrabSync for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GrabSync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GrabASync for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GrabASync([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GrabASyncStatus for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GrabASyncStatus();

        /// <summary>
        /// Explicit IsValidCaptureMode with its out bool.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.IsValidCaptureMode([global::System.Runtime.InteropServices.InAttribute()] int nMode, out bool bpResult);

        /// <summary>
        /// Explicit SetBinarizeThreshold for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.SetBinarizeThreshold([global::System.Runtime.InteropServices.InAttribute()] int nThreshold);

        /// <summary>
        /// Explicit GetBinarizeThreshold for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetBinarizeThreshold(out int npThreshold);

        /// <summary>
        /// Explicit ChangeImageSize for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.ChangeImageSize([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pIZenlanoImage);

        /// <summary>
        /// Explicit GetErrReport for the second interface.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.GetErrReport(out int pErrorCode);

        /// <summary>
        /// This is the same property as on the first interface, but it is exposed through
        /// IFvxVideo_Zenlalia2. Both property declarations must keep the BStr marshaling on
        /// the getter and the setter.
        /// </summary>
        extern string TalvoRa.IFvxVideo_Zenlalia2.VideoConfFile {
            // Returns the configuration file string converted from a BSTR.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // Passes the new string in as a BSTR, matching the first interface's setter.
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// The AD15 calls appear at the end of the IFvxVideo_Zenlalia2 region. ContinuousGrab
        /// and the line-scan, clock and encoder members are not declared for this interface or the
        /// first one, so they can only be reached through the class itself or interfaces not listed
        /// in these regions.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.AD15Open();

        /// <summary>
        /// Explicit AD15Close for IFvxVideo_Zenlalia2, matching the public AD15Close (dispatch ID
        /// 37).
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.AD15Close();

        /// <summary>
        /// Explicit AD15GetParam; the outs stay in direction, first delay, second delay order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.AD15GetParam(out int npDir, out int np1stDelay, out int np2ndDelay);

        /// <summary>
        /// Explicit AD15SetParam; it takes the same three ints in the same order as the public
        /// version and as AD15GetParam.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void TalvoRa.IFvxVideo_Zenlalia2.AD15SetParam([global::System.Runtime.InteropServices.InAttribute()] int nDir, [global::System.Runtime.InteropServices.InAttribute()] int n1stDelay, [global::System.Runtime.InteropServices.InAttribute()] int n2ndDelay);
        #endregion
    }
}

#pragma warning restore 1591
