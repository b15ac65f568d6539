// Stand-in for DotNetHelpers.UltimateImageResizer (third-party, not served here): only the members the
// NorlaVio DAL calls (DataAccessObject.imageToByteArrayFromDisk), done with System.Drawing.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace DotNetHelpers.UltimateImageResizer
{
    public enum OutputImageFormat { Jpeg, Png, Gif, Bmp }

    public interface IImageResizer : IDisposable
    {
        void Load(string path);
        MemoryStream GetStream(OutputImageFormat format);
    }

    public class ImageResizer : IImageResizer
    {
        private Image _image;

        public void Load(string path)
        {
            using (Image img = Image.FromFile(path)) { _image = new Bitmap(img); }
        }

        public MemoryStream GetStream(OutputImageFormat format)
        {
            ImageFormat f = format == OutputImageFormat.Png ? ImageFormat.Png : format == OutputImageFormat.Gif ? ImageFormat.Gif
                : format == OutputImageFormat.Bmp ? ImageFormat.Bmp : ImageFormat.Jpeg;
            MemoryStream ms = new MemoryStream();
            _image.Save(ms, f);
            ms.Position = 0;
            return ms;
        }

        public void Dispose()
        {
            if (_image != null) { _image.Dispose(); _image = null; }
        }
    }
}
