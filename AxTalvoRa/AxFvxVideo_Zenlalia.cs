/*
 * Wraps an ActiveX control for Windows Forms by deriving from AxHost, which creates the COM object
 * from the class identifier passed to the base constructor. Once AxHost has created the control,
 * AttachInterfaces casts it to TalvoRa.IFvxVideo_Zenlalia3 and stores it in ocx, the one piece of
 * state that every property and method shares. Each public member first checks ocx and throws
 * InvalidActiveXStateException naming itself when ocx is null. Otherwise it forwards its arguments
 * unchanged to the member of the same name on that interface and copies back any out or ref
 * results. CreateSink and DetachSink connect and disconnect an AxFvxVideo_ZenlaliaEventMulticaster
 * on the control's event connection point, keeping the ConnectionPointCookie between the two
 * calls. Failures in the cast and in sink setup are swallowed, so they show up only later, as the
 * state exception or as a missing event connection.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxTalvoRa
{
    /// <summary>
    /// DesignTimeVisible lets the designer show this wrapper. The ClsidAttribute carries the same
    /// identifier string as the base constructor call, so keep the two in step if the control is
    /// replaced.
    /// </summary>
    [DesignTimeVisible(true)]
    [AxHost.ClsidAttribute("{AAA056CD-A00D-11D5-843A-0040B4117017}")]
    public class AxFvxVideo_Zenlalia : AxHost
    {
        /// <summary>
        /// Null until AttachInterfaces succeeds. Every member tests this field, so a null here is
        /// the single signal that the control cannot be used. Nothing in this class sets it back to
        /// null.
        /// </summary>
        TalvoRa.IFvxVideo_Zenlalia3 ocx = null;

        /// <summary>
        /// Created in CreateSink and handed to the connection point as the sink object. This field
        /// keeps the reference for as long as the wrapper holds it.
        /// </summary>
        AxFvxVideo_ZenlaliaEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle for the event connection, which DetachSink disconnects through. It stays null if
        /// CreateSink failed before assigning it. In that case DetachSink's call throws
        /// NullReferenceException, which its catch swallows.
        /// </summary>
        AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The string passed to the base is the class identifier AxHost uses to create the control.
        /// The constructor does nothing else, so ocx is still null when it returns.
        /// </summary>
        public AxFvxVideo_Zenlalia() : base("AAA056CD-A00D-11D5-843A-0040B4117017")	{ }

        /// <summary>
        /// Hidden stops the designer from writing this property into generated form code. DispId
        /// 0x23 is the dispatch identifier the property is bound to on the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x23)]
        public virtual string VideoConfFile
        {
        	get
        	{
        		// Reading the property before the control has been created, or after the cast to
        		// IFvxVideo_Zenlalia3 failed, throws here rather than returning a default.
        		if (ocx == null) 
        		throw new AxHost.InvalidActiveXStateException("VideoConfFile", AxHost.ActiveXInvokeKind.PropertyGet); 

        		// Returns the string as the control reports it, with no caching, so each read
        		// calls into the control again.
        		return ocx.VideoConfFile;
        	}
        	set
        	{	
        		// Same guard as the getter, but reported as PropertySet, so the exception tells a
        		// failed write apart from a failed read.
        		if (ocx == null)
        		throw new AxHost.InvalidActiveXStateException("VideoConfFile", AxHost.ActiveXInvokeKind.PropertySet); 

        		// The value is handed over without any check here. Any handling of null or bad
        		// paths is left to the control.
        		ocx.VideoConfFile= value;
        	}
        }

        /// <summary>
        /// Out parameters stay unassigned when the guard throws, which C# allows because the method
        /// then never returns normally.
        /// </summary>
        public virtual void GetEncoderPulse(out int npDir)
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("GetEncoderPulse", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.GetEncoderPulse(out npDir);
        }

        /// <summary>
        /// Both integers pass straight through with no range check, so out-of-range values reach
        /// the control exactly as given.
        /// </summary>
        public virtual void SetEncoderCompReg(int nReg1, int nReg2)
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("SetEncoderCompReg", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.SetEncoderCompReg(nReg1, nReg2);
        }

        /// <summary>
        /// Both outputs come from a single call, so they reflect the control's state at one moment
        /// rather than across two separate reads.
        /// </summary>
        public virtual void GetEncoderCompReg(out int npReg1, out int npReg2)
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("GetEncoderCompReg", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.GetEncoderCompReg(out npReg1, out npReg2);
        }

        /// <summary>
        /// OpenDevice and CloseDevice only forward. This wrapper keeps no open or closed flag, so
        /// it does not enforce call order, and whatever the control does on a repeated open or
        /// close applies.
        /// </summary>
        public virtual void OpenDevice()
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("OpenDevice", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.OpenDevice();
        }

        public virtual void CloseDevice()
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("CloseDevice", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.CloseDevice();
        }

        public virtual void GetCaptureType(out int npCaptureType)
        {
        	if (ocx == null) 
        	throw new AxHost.InvalidActiveXStateException("GetCaptureType", AxHost.ActiveXInvokeKind.MethodInvoke); 

        	ocx.GetCaptureType(out npCaptureType);
        }

        public virtual void GetCaptureNum(out int npCaptureNum)
        {
        	// Guard and call share one line here and in the members below. The behaviour matches
        	// the multi-line form above: throw when ocx is null, otherwise forward.
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetCaptureNum", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetCaptureNum(out npCaptureNum);
        }

        /// <summary>
        /// Set and Get members come in pairs over the same setting. The wrapper stores none of
        /// these values, so a Get asks the control each time rather than echoing the last Set.
        /// </summary>
        public virtual void SetMode(int nMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetMode(nMode);
        }

        public virtual void GetMode(out int npMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetMode(out npMode);
        }

        public virtual void SetChannel(int nVideoChannel)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetChannel", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetChannel(nVideoChannel);
        }

        public virtual void GetChannel(out int npVideoChannel)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetChannel", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetChannel(out npVideoChannel);
        }

        public virtual void SetVideoOffset(int nVideoOffset)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetVideoOffset", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetVideoOffset(nVideoOffset);
        }

        public virtual void GetVideoOffset(out int npVideoOffset)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetVideoOffset", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetVideoOffset(out npVideoOffset);
        }

        public virtual void SetExposureTime(int nExposureTime)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetExposureTime", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetExposureTime(nExposureTime);
        }

        public virtual void GetExposureTime(out int npExposureTime)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetExposureTime", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetExposureTime(out npExposureTime);
        }

        public virtual void SetBinarizeMode(int nBinarizeMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetBinarizeMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetBinarizeMode(nBinarizeMode);
        }

        public virtual void GetBinarizeMode(out int npBinarizeMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetBinarizeMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetBinarizeMode(out npBinarizeMode);
        }

        public virtual void SetSimultaneousGrab(int nSimGrab)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetSimultaneousGrab", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetSimultaneousGrab(nSimGrab);
        }

        public virtual void GetSimultaneousGrab(out int npSimGrab)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetSimultaneousGrab", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetSimultaneousGrab(out npSimGrab);
        }

        /// <summary>
        /// Speed and line count travel together in one call, so changing one means supplying the
        /// other too. Read both with GetCameraSpeed first if only one should change.
        /// </summary>
        public virtual void SetCameraSpeed(int nCameraSpeed, int nLineNum)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetCameraSpeed", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetCameraSpeed(nCameraSpeed, nLineNum);
        }

        public virtual void GetCameraSpeed(out int npCameraSpeed, out int npLineNum)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetCameraSpeed", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetCameraSpeed(out npCameraSpeed, out npLineNum);
        }

        public virtual void SetInterlace(int nInterlace)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetInterlace", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetInterlace(nInterlace);
        }

        public virtual void GetInterlace(out int npInterlace)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetInterlace", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetInterlace(out npInterlace);
        }

        public virtual void SetTrigger(int nTrigger)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetTrigger", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetTrigger(nTrigger);
        }

        public virtual void GetTrigger(out int npTrigger)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetTrigger", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetTrigger(out npTrigger);
        }

        /// <summary>
        /// pSize is typed object and passed as is. The wrapper does no type check, so any mismatch
        /// is reported by the control or the interop layer, not here.
        /// </summary>
        public virtual void GetCaptureSize(object pSize)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetCaptureSize", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetCaptureSize(pSize);
        }

        /// <summary>
        /// Unlike most getters this takes ref, so the caller must initialise npBpp before calling.
        /// The caller's value goes in and may be replaced by the control's result.
        /// </summary>
        public virtual void GetBpp(ref int npBpp)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetBpp", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetBpp(ref npBpp);
        }

        public virtual void GetImageType(out int npImageType)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetImageType", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetImageType(out npImageType);
        }

        /// <summary>
        /// Also ref rather than out, so the same rule as GetBpp applies: initialise the variable
        /// before the call.
        /// </summary>
        public virtual void GetLayerNum(ref int npLayerNum)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLayerNum", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetLayerNum(ref npLayerNum);
        }

        /// <summary>
        /// The image object is passed through untouched. GrabSync, GrabASync, ChangeImageSize and
        /// ContinuousGrab all hand a caller-supplied object to the control this same way.
        /// </summary>
        public virtual void GrabSync(object pIFvxImage)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GrabSync", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GrabSync(pIFvxImage);
        }

        public virtual void GrabASync(object pIFvxImage)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GrabASync", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GrabASync(pIFvxImage);
        }

        public virtual void GrabASyncStatus()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GrabASyncStatus", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GrabASyncStatus();
        }

        /// <summary>
        /// bpResult is the only way the answer comes back. With a null ocx the call throws instead
        /// of reporting false.
        /// </summary>
        public virtual void IsValidCaptureMode(int nMode, out bool bpResult)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("IsValidCaptureMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.IsValidCaptureMode(nMode, out bpResult);
        }

        public virtual void SetBinarizeThreshold(int nThreshold)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetBinarizeThreshold", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetBinarizeThreshold(nThreshold);
        }

        public virtual void GetBinarizeThreshold(out int npThreshold)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetBinarizeThreshold", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetBinarizeThreshold(out npThreshold);
        }

        public virtual void ChangeImageSize(object pIFvxImage)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("ChangeImageSize", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.ChangeImageSize(pIFvxImage);
        }

        /// <summary>
        /// The error code is delivered through an out parameter rather than an exception, and the
        /// wrapper does not inspect it.
        /// </summary>
        public virtual void GetErrReport(out int pErrorCode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetErrReport", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetErrReport(out pErrorCode);
        }

        public virtual void AD15Open()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("AD15Open", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.AD15Open();
        }

        public virtual void AD15Close()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("AD15Close", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.AD15Close();
        }

        /// <summary>
        /// Three values come back from one call. AD15SetParam takes the same three in the same
        /// order, so a read can be fed straight back.
        /// </summary>
        public virtual void AD15GetParam(out int npDir, out int np1stDelay, out int np2ndDelay)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("AD15GetParam", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.AD15GetParam(out npDir, out np1stDelay, out np2ndDelay);
        }

        public virtual void AD15SetParam(int nDir, int n1stDelay, int n2ndDelay)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("AD15SetParam", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.AD15SetParam(nDir, n1stDelay, n2ndDelay);
        }

        public virtual void ContinuousGrab(object pIFvxImage, int nCaptureNum)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("ContinuousGrab", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.ContinuousGrab(pIFvxImage, nCaptureNum);
        }

        /// <summary>
        /// Unlike the void wrappers, this returns the control's int result directly. nTimeout is
        /// forwarded without interpretation.
        /// </summary>
        public virtual int ContinuousGrabWait(int nTimeout)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("ContinuousGrabWait", AxHost.ActiveXInvokeKind.MethodInvoke);
        	return ocx.ContinuousGrabWait(nTimeout);
        }

        public virtual void GrabCancel(int nOption)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GrabCancel", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GrabCancel(nOption);
        }

        /// <summary>
        /// Each call queries the control again. Nothing is cached, so reading the count twice means
        /// two calls into the control.
        /// </summary>
        public virtual int GetContinuousGrabCount()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetContinuousGrabCount", AxHost.ActiveXInvokeKind.MethodInvoke);
        	return ocx.GetContinuousGrabCount();
        }

        /// <summary>
        /// Same pattern as GetContinuousGrabCount: the int comes straight from the control on every
        /// call.
        /// </summary>
        public virtual int GetContinuousGrabImageNo()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetContinuousGrabImageNo", AxHost.ActiveXInvokeKind.MethodInvoke);
        	return ocx.GetContinuousGrabImageNo();
        }

        public virtual int GetLineCount()
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLineCount", AxHost.ActiveXInvokeKind.MethodInvoke);
        	return ocx.GetLineCount();
        }

        public virtual void SetReverseDMA(bool bRev)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetReverseDMA", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetReverseDMA(bRev);
        }

        /// <summary>
        /// The bool is written only by the control's call. On a null ocx the exception leaves bpRev
        /// unassigned.
        /// </summary>
        public virtual void GetReverseDMA(out bool bpRev)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetReverseDMA", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetReverseDMA(out bpRev);
        }

        /// <summary>
        /// Parameter order matches GetLSCaptureSize's outputs position by position, so values read
        /// there can be passed back here unchanged.
        /// </summary>
        public virtual void SetLSCaptureSize(int nHorzSize, int nVertSize, int nHOffset, int nVOffset, int nVertTotalSize)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetLSCaptureSize", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetLSCaptureSize(nHorzSize, nVertSize, nHOffset, nVOffset, nVertTotalSize);
        }

        public virtual void GetLSCaptureSize(out int npHorzSize, out int npVertSize, out int npHOffset, out int npVOffset, out int npVertTotalSize)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLSCaptureSize", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetLSCaptureSize(out npHorzSize, out npVertSize, out npHOffset, out npVOffset, out npVertTotalSize);
        }

        /// <summary>
        /// The two clock values are set in one call, and GetClock returns them in the same order.
        /// </summary>
        public virtual void SetClock(int nCameraClock, int nSamplingClock)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetClock", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetClock(nCameraClock, nSamplingClock);
        }

        public virtual void GetClock(out int npCameraClock, out int npSamplingClock)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetClock", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetClock(out npCameraClock, out npSamplingClock);
        }

        public virtual void SetScanRate(int nScanRate)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetScanRate", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetScanRate(nScanRate);
        }

        public virtual void GetScanRate(out int npScanRate)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetScanRate", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetScanRate(out npScanRate);
        }

        public virtual void SetSamplingPhase(int nSampling)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetSamplingPhase", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetSamplingPhase(nSampling);
        }

        public virtual void GetSamplingPhase(out int npSampling)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetSamplingPhase", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetSamplingPhase(out npSampling);
        }

        public virtual void SetLSInputMode(int nMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetLSInputMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetLSInputMode(nMode);
        }

        public virtual void GetLSInputMode(out int npMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetLSInputMode", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetLSInputMode(out npMode);
        }

        public virtual void SetEncoderStart(int nMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetEncoderStart", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetEncoderStart(nMode);
        }

        public virtual void GetEncoderStart(out int npMode)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetEncoderStart", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetEncoderStart(out npMode);
        }

        public virtual void SetEncoderSignal(int nType)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetEncoderSignal", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetEncoderSignal(nType);
        }

        public virtual void GetEncoderSignal(out int npType)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetEncoderSignal", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.GetEncoderSignal(out npType);
        }

        /// <summary>
        /// Pairs with GetEncoderPulse near the top of the class. Both carry a single int, forwarded
        /// unchanged.
        /// </summary>
        public virtual void SetEncoderPulse(int nDir)
        {
        	if (ocx == null) throw new AxHost.InvalidActiveXStateException("SetEncoderPulse", AxHost.ActiveXInvokeKind.MethodInvoke); ocx.SetEncoderPulse(nDir);
        }

        /// <summary>
        /// CreateSink reads ocx, so it depends on AttachInterfaces having set it. With ocx null the
        /// cookie cannot be created, and that failure is swallowed like any other.
        /// </summary>
        protected override void CreateSink()
        {
            // The catch swallows every exception, so a failed subscription leaves the method
            // members usable but with no event connection and no error reported.
            try
            {
                // The multicaster is built before the cookie. If the cookie constructor throws,
                // eventMulticaster is left set while cookie stays null, or keeps its earlier value
                // if CreateSink ran before.
                eventMulticaster = new AxFvxVideo_ZenlaliaEventMulticaster(this);

                // Subscribes the multicaster to the control's _IZenlanoVideo_ZenlaliaEvents connection
                // point; the constructor throws if the control does not support that interface.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(TalvoRa._IZenlanoVideo_ZenlaliaEvents));
            }
            catch (Exception )
            {
            }
        }
        
        /// <summary>
        /// Undoes CreateSink by disconnecting the cookie. It does not reset cookie or
        /// eventMulticaster to null.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
            	// Any failure here, including a null cookie after a failed CreateSink, lands in
            	// the empty catch, so DetachSink never throws to its caller.
            	cookie.Disconnect();
            }
            catch (Exception )
            {
            }
        }
        
        /// <summary>
        /// Called by AxHost after the control is created; this is the only place ocx is set. If the
        /// control does not implement IFvxVideo_Zenlalia3 the cast throws, the exception is swallowed,
        /// and ocx stays null, so later calls throw InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
            	// The cast on a COM object goes through QueryInterface for IFvxVideo_Zenlalia3.
            	// Whether it succeeds therefore depends on the running control, not on
            	// compile-time types.
            	ocx = (TalvoRa.IFvxVideo_Zenlalia3) this.GetOcx();
            }	
            catch (Exception )
            {
            }

        }
    }
    
    /// <summary>
    /// ClassInterface None means no class interface is generated, so COM sees this object only
    /// through the event interface it implements, as a connection point sink requires.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxFvxVideo_ZenlaliaEventMulticaster : TalvoRa._IZenlanoVideo_ZenlaliaEvents
    {	
        /// <summary>
        /// Reference back to the wrapper this sink was created for, assigned once in the
        /// constructor.
        /// </summary>
        AxFvxVideo_Zenlalia parent;
        
        /// <summary>
        /// CreateSink passes the wrapper in here. The constructor only stores it and makes no calls
        /// to the control.
        /// </summary>
        public AxFvxVideo_ZenlaliaEventMulticaster(AxFvxVideo_Zenlalia parent) 
        {
        	this.parent = parent;
        }
    }
}
