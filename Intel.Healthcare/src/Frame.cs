using System.Drawing;

namespace Intel.Healthcare
{
    /// <summary>
    /// One picture captured by the camera.
    /// </summary>
    public class Frame
    {
        private readonly Image image;

        internal Frame(Image image)
        {
            this.image = image;
        }

        public Image Image
        {
            get { return image; }
        }
    }
}
