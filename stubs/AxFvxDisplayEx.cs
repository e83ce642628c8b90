// Stand-in for the vendor's display control (AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx) and its A-scope
// enum, which can't be had here. It shows the last drawn image at its magnification and, with the
// A-scope on, the brightness profile of the image's middle row over it.
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using AxFVXCOMIMAGELib;
using FVXCOMDISPLAYEXLib;

namespace FVXCOMDISPLAYEXLib
{
    public enum DISPLAYEX_ASCOPE_MODE
    {
        ASCOPE_OFF = 0,
        ASCOPE_ON = 1
    }
}

namespace AxFVXCOMDISPLAYEXLib
{
    public class AxFvxDisplayEx : Stubs.StandInControl
    {
        Bitmap picture;
        double magnification = 1.0;
        DISPLAYEX_ASCOPE_MODE aScopeMode = DISPLAYEX_ASCOPE_MODE.ASCOPE_OFF;

        public AxFvxDisplayEx()
        {
            BackColor = Color.Black;
            DoubleBuffered = true;
        }

        public double Magnification
        {
            get { return magnification; }
            set { magnification = value; Invalidate(); }
        }

        public DISPLAYEX_ASCOPE_MODE AScopeMode
        {
            get { return aScopeMode; }
            set { aScopeMode = value; Invalidate(); }
        }

        /// <summary>
        /// Starts the display afresh, with nothing drawn.
        /// </summary>
        public void CreateDisplay()
        {
            SetPicture(null);
        }

        /// <summary>
        /// Takes the image's current pixels and repaints.
        /// </summary>
        public void DrawImage(object image)
        {
            SetPicture(((FvxImage)image).ToBitmap());
        }

        void SetPicture(Bitmap next)
        {
            if (picture != null) picture.Dispose();
            picture = next;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            // Full gives an infinite or undefined magnification while no camera has sized the image.
            if (picture == null || !(magnification > 0) || double.IsInfinity(magnification)) return;
            float width = (float)(picture.Width * magnification);
            float height = (float)(picture.Height * magnification);
            e.Graphics.InterpolationMode = InterpolationMode.NearestNeighbor;
            e.Graphics.DrawImage(picture, 0, 0, width, height);
            if (aScopeMode != DISPLAYEX_ASCOPE_MODE.ASCOPE_ON) return;
            var profile = new PointF[picture.Width];
            for (int x = 0; x < picture.Width; x++)
            {
                int brightness = picture.GetPixel(x, picture.Height / 2).R;
                profile[x] = new PointF((float)(x * magnification), height - brightness * height / 255);
            }
            e.Graphics.DrawLines(Pens.Lime, profile);
        }
    }
}
