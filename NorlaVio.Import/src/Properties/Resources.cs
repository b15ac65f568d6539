// Blank placeholder images: the image files of these resources are not in the repository, so each
// property gives a transparent image of the size its name says (16x16 where it says none).
using System.Drawing;

namespace NorlaVio.Import.Properties
{
    internal class Resources
    {
        private static Bitmap Blank(int width, int height)
        {
            return new Bitmap(width, height);
        }

        internal static Bitmap Exclamation24 { get { return Blank(24, 24); } }
        internal static Bitmap nextover { get { return Blank(16, 16); } }
    }
}
