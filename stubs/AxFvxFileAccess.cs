// Stand-in for the vendor's file access control (AxFVXCOMFILEACCESSLib.AxFvxFileAccess), which
// can't be had here. SaveBitmap writes the image as a Windows bitmap at FilePath; a failure
// records its code (10005: no image; 10082: the file can't be written) and throws.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.InteropServices;
using AxFVXCOMIMAGELib;

namespace AxFVXCOMFILEACCESSLib
{
    public class AxFvxFileAccess : Stubs.StandInControl
    {
        const int ErrNoImage = 10005;
        const int ErrCannotWrite = 10082;

        int lastError;

        public string FilePath { get; set; }

        public void SaveBitmap(object image)
        {
            FvxImage source = image as FvxImage;
            Bitmap bitmap = source == null ? null : source.ToBitmap();
            if (bitmap == null)
            {
                lastError = ErrNoImage;
                throw new COMException("No image to save.");
            }
            using (bitmap)
            {
                try
                {
                    bitmap.Save(FilePath, ImageFormat.Bmp);
                }
                catch (Exception e)
                {
                    lastError = ErrCannotWrite;
                    throw new COMException("Can't write " + FilePath, e);
                }
            }
        }

        public void GetErrReport(ref int code)
        {
            code = lastError;
        }
    }
}
