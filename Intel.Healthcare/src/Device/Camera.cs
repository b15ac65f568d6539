/*
 * Drives a native camera through NativeMethods: preview calls pass straight through, and each
 * status goes to HealthcareException.Check. CaptureFrame makes a 32-bit ARGB bitmap at the size in
 * CameraOptions and locks it. The native capture writes pixels into its buffer, and the finished
 * bitmap is added to Frames.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;

namespace Intel.Healthcare.Device
{
    /// <summary>
    /// Camera settings (resolution of the captured frames).
    /// </summary>
    public class CameraOptions
    {
        public int Width = 640;
        public int Height = 480;
    }

    /// <summary>
    /// The tablet's camera: preview into a window, captures collected in Frames.
    /// </summary>
    public class Camera
    {
        private readonly CameraOptions options;
        private readonly Frames frames = new Frames();

        public Camera() : this(new CameraOptions())
        {
        }

        public Camera(CameraOptions options)
        {
            this.options = options;
        }

        public Frames Frames
        {
            get { return frames; }
        }

        public void StartPreview(IntPtr window)
        {
            HealthcareException.Check(NativeMethods.HC_CameraStartPreview(window));
        }

        public void StopPreview()
        {
            HealthcareException.Check(NativeMethods.HC_CameraStopPreview());
        }

        public void CaptureFrame()
        {
            Bitmap picture = new Bitmap(options.Width, options.Height, PixelFormat.Format32bppArgb);
            // The native call gets the same width and height as the lock, so its writes fit this
            // 32bpp buffer.
            BitmapData data = picture.LockBits(new Rectangle(0, 0, options.Width, options.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb);
            HCStatus status;
            try
            {
                status = NativeMethods.HC_CameraCapture(options.Width, options.Height, data.Scan0);
            }
            finally
            {
                // Unlocking in finally releases the bitmap even if the native call throws; the
                // status is checked only after that.
                picture.UnlockBits(data);
            }
            HealthcareException.Check(status);
            frames.Add(new Frame(picture));
        }
    }
}
