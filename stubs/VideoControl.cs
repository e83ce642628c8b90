// Stand-in for the video-capture ActiveX control (CLSID AAA056CD-A00D-11D5-843A-0040B4117017) and
// the frame grabber and camera that it drives, none of which can be had here. It reads the video
// settings file (plain Key=Value lines: Width, Height, CaptureType; 12 is a still-image camera),
// makes 8-bit monochrome frames from a frame counter, and fails with the codes of frmMain's table.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Threading;
using AxFVXCOMIMAGELib;
using TalvoRa;

namespace Stubs
{
    [Guid("AAA056CD-A00D-11D5-843A-0040B4117017")]
    public class VideoControl : IFvxVideo_Zenlalia3
    {
        const int ErrParameter = 10005;
        const int ErrInterface = 10006;
        const int ErrMemory = 10010;
        const int ErrAlreadyOpen = 10021;
        const int ErrNotOpen = 10022;
        const int ErrTimeout = 10041;
        const int ErrImageMismatch = 10042;
        const int ErrFileNotFound = 10080;
        const int ErrFilePath = 10081;
        const int ExternalTrigger = 2;
        const int MonochromeImage = 0;

        readonly Dictionary<string, int[]> kept = new Dictionary<string, int[]>();
        string videoConfFile;
        int lastError;
        bool opened;
        int width, height, captureType, trigger;
        int framesGrabbed, continuousGrabbed;

        /// <summary>
        /// Records the code for GetErrReport and gives the exception that the failing call throws.
        /// </summary>
        Exception Fail(int code)
        {
            lastError = code;
            return new COMException("Video control error " + code);
        }

        void RequireOpened()
        {
            if (!opened) throw Fail(ErrNotOpen);
        }

        FvxImage Image(object image)
        {
            FvxImage result = image as FvxImage;
            if (result == null) throw Fail(ErrInterface);
            return result;
        }

        void Keep(int[] values, [CallerMemberName] string member = "")
        {
            kept[member.Replace("Set", "")] = values;
        }

        int[] Kept(int count, [CallerMemberName] string member = "")
        {
            int[] values;
            return kept.TryGetValue(member.Replace("Get", ""), out values) ? values : new int[count];
        }

        /// <summary>
        /// The settings file is read by OpenDevice, so it can't change while the device is open.
        /// </summary>
        public string VideoConfFile
        {
            get { return videoConfFile; }
            set
            {
                if (opened) throw Fail(ErrAlreadyOpen);
                videoConfFile = value;
            }
        }

        public void OpenDevice()
        {
            if (opened) throw Fail(ErrAlreadyOpen);
            if (string.IsNullOrEmpty(videoConfFile) || videoConfFile.Length > 260) throw Fail(ErrFilePath);
            if (!File.Exists(videoConfFile)) throw Fail(ErrFileNotFound);
            var settings = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (string line in File.ReadAllLines(videoConfFile))
            {
                string[] pair = line.Split(new[] { '=' }, 2);
                if (pair.Length == 2) settings[pair[0].Trim()] = pair[1].Trim();
            }
            width = PositiveSetting(settings, "Width");
            height = PositiveSetting(settings, "Height");
            captureType = PositiveSetting(settings, "CaptureType");
            trigger = 0;
            framesGrabbed = 0;
            opened = true;
        }

        int PositiveSetting(Dictionary<string, string> settings, string key)
        {
            string text;
            int value;
            if (!settings.TryGetValue(key, out text) || !int.TryParse(text, out value) || value <= 0)
                throw Fail(ErrParameter);
            return value;
        }

        public void CloseDevice()
        {
            RequireOpened();
            opened = false;
        }

        public void GetCaptureType(out int npCaptureType) { npCaptureType = captureType; }

        public void ChangeImageSize(object pIFvxImage)
        {
            RequireOpened();
            try
            {
                Image(pIFvxImage).Resize(width, height);
            }
            catch (Exception e) when (e is OutOfMemoryException || e is OverflowException)
            {
                throw Fail(ErrMemory);
            }
        }

        public void GetCaptureSize(object pSize) { ChangeImageSize(pSize); }

        /// <summary>
        /// Fills the image with the next frame. The stand-in has no trigger input, so in external
        /// trigger mode it waits about a second and times out.
        /// </summary>
        public void GrabSync(object pIFvxImage)
        {
            RequireOpened();
            FvxImage image = Image(pIFvxImage);
            if (image.Width != width || image.Height != height) throw Fail(ErrImageMismatch);
            if (trigger == ExternalTrigger)
            {
                Thread.Sleep(1000);
                throw Fail(ErrTimeout);
            }
            framesGrabbed++;
            for (int y = 0; y < height; y++)
                for (int x = 0; x < width; x++)
                    image.Pixels[y * width + x] = (byte)(x + y + framesGrabbed * 16);
        }

        public void GrabASync(object pIFvxImage) { GrabSync(pIFvxImage); }

        /// <summary>
        /// GrabASync has already finished its grab, so there is nothing left to report.
        /// </summary>
        public void GrabASyncStatus() { }

        public void ContinuousGrab(object pIFvxImage, int nCaptureNum)
        {
            continuousGrabbed = 0;
            for (int i = 0; i < nCaptureNum; i++)
            {
                GrabSync(pIFvxImage);
                continuousGrabbed++;
            }
        }

        public int ContinuousGrabWait(int nTimeout) { return continuousGrabbed; }

        public void GrabCancel(int nOption) { }

        public int GetContinuousGrabCount() { return continuousGrabbed; }

        public int GetContinuousGrabImageNo() { return continuousGrabbed - 1; }

        public void GetCaptureNum(out int npCaptureNum) { npCaptureNum = framesGrabbed; }

        public int GetLineCount() { return framesGrabbed * height; }

        public void SetTrigger(int nTrigger)
        {
            RequireOpened();
            if (nTrigger < 0 || nTrigger > ExternalTrigger) throw Fail(ErrParameter);
            trigger = nTrigger;
        }

        public void GetTrigger(out int npTrigger) { npTrigger = trigger; }

        public void GetErrReport(out int pErrorCode) { pErrorCode = lastError; }

        public void GetBpp(ref int npBpp) { npBpp = 8; }

        public void GetLayerNum(ref int npLayerNum) { npLayerNum = 1; }

        public void GetImageType(out int npImageType) { npImageType = MonochromeImage; }

        public void IsValidCaptureMode(int nMode, out bool bpResult) { bpResult = nMode >= 0; }

        public void AD15Open() { }

        public void AD15Close() { }

        // The settings below are kept as given and read back by their getters.
        public void SetMode(int nMode) { Keep(new[] { nMode }); }
        public void GetMode(out int npMode) { npMode = Kept(1)[0]; }
        public void SetChannel(int nVideoChannel) { Keep(new[] { nVideoChannel }); }
        public void GetChannel(out int npVideoChannel) { npVideoChannel = Kept(1)[0]; }
        public void SetVideoOffset(int nVideoOffset) { Keep(new[] { nVideoOffset }); }
        public void GetVideoOffset(out int npVideoOffset) { npVideoOffset = Kept(1)[0]; }
        public void SetExposureTime(int nExposureTime) { Keep(new[] { nExposureTime }); }
        public void GetExposureTime(out int npExposureTime) { npExposureTime = Kept(1)[0]; }
        public void SetBinarizeMode(int nBinarizeMode) { Keep(new[] { nBinarizeMode }); }
        public void GetBinarizeMode(out int npBinarizeMode) { npBinarizeMode = Kept(1)[0]; }
        public void SetSimultaneousGrab(int nSimGrab) { Keep(new[] { nSimGrab }); }
        public void GetSimultaneousGrab(out int npSimGrab) { npSimGrab = Kept(1)[0]; }
        public void SetInterlace(int nInterlace) { Keep(new[] { nInterlace }); }
        public void GetInterlace(out int npInterlace) { npInterlace = Kept(1)[0]; }
        public void SetBinarizeThreshold(int nThreshold) { Keep(new[] { nThreshold }); }
        public void GetBinarizeThreshold(out int npThreshold) { npThreshold = Kept(1)[0]; }
        public void SetScanRate(int nScanRate) { Keep(new[] { nScanRate }); }
        public void GetScanRate(out int npScanRate) { npScanRate = Kept(1)[0]; }
        public void SetSamplingPhase(int nSampling) { Keep(new[] { nSampling }); }
        public void GetSamplingPhase(out int npSampling) { npSampling = Kept(1)[0]; }
        public void SetLSInputMode(int nMode) { Keep(new[] { nMode }); }
        public void GetLSInputMode(out int npMode) { npMode = Kept(1)[0]; }
        public void SetEncoderStart(int nMode) { Keep(new[] { nMode }); }
        public void GetEncoderStart(out int npMode) { npMode = Kept(1)[0]; }
        public void SetEncoderSignal(int nType) { Keep(new[] { nType }); }
        public void GetEncoderSignal(out int npType) { npType = Kept(1)[0]; }
        public void SetEncoderPulse(int nDir) { Keep(new[] { nDir }); }
        public void GetEncoderPulse(out int npDir) { npDir = Kept(1)[0]; }
        public void SetReverseDMA(bool bRev) { Keep(new[] { bRev ? 1 : 0 }); }
        public void GetReverseDMA(out bool bpRev) { bpRev = Kept(1)[0] != 0; }

        public void SetCameraSpeed(int nCameraSpeed, int nLineNum) { Keep(new[] { nCameraSpeed, nLineNum }); }

        public void GetCameraSpeed(out int npCameraSpeed, out int npLineNum)
        {
            int[] values = Kept(2);
            npCameraSpeed = values[0];
            npLineNum = values[1];
        }

        public void SetClock(int nCameraClock, int nSamplingClock) { Keep(new[] { nCameraClock, nSamplingClock }); }

        public void GetClock(out int npCameraClock, out int npSamplingClock)
        {
            int[] values = Kept(2);
            npCameraClock = values[0];
            npSamplingClock = values[1];
        }

        public void SetEncoderCompReg(int nReg1, int nReg2) { Keep(new[] { nReg1, nReg2 }); }

        public void GetEncoderCompReg(out int npReg1, out int npReg2)
        {
            int[] values = Kept(2);
            npReg1 = values[0];
            npReg2 = values[1];
        }

        public void AD15SetParam(int nDir, int n1stDelay, int n2ndDelay) { Keep(new[] { nDir, n1stDelay, n2ndDelay }); }

        public void AD15GetParam(out int npDir, out int np1stDelay, out int np2ndDelay)
        {
            int[] values = Kept(3);
            npDir = values[0];
            np1stDelay = values[1];
            np2ndDelay = values[2];
        }

        public void SetLSCaptureSize(int nHorzSize, int nVertSize, int nHOffset, int nVOffset, int nVertTotalSize)
        {
            Keep(new[] { nHorzSize, nVertSize, nHOffset, nVOffset, nVertTotalSize });
        }

        public void GetLSCaptureSize(out int npHorzSize, out int npVertSize, out int npHOffset, out int npVOffset, out int npVertTotalSize)
        {
            int[] values = Kept(5);
            npHorzSize = values[0];
            npVertSize = values[1];
            npHOffset = values[2];
            npVOffset = values[3];
            npVertTotalSize = values[4];
        }
    }
}
