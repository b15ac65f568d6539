using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessLogicLayer
{
    /// <summary>
    /// Small helpers shared by the BrideRa-based programs: the error log, text clean-up and image bytes.
    /// </summary>
    public class Utils
    {
        /// <summary>
        /// Appends the text to Error.log in the program's data folder.
        /// </summary>
        public static void WriteLog(string text)
        {
            Directory.CreateDirectory(GlobalProcs.gstrDataFolder);
            File.AppendAllText(Path.Combine(GlobalProcs.gstrDataFolder, "Error.log"), text + Environment.NewLine);
        }

        public static bool IsInteger(string text)
        {
            int value;
            return int.TryParse(text, out value);
        }

        public static string RemoveSpaces(string text)
        {
            return RemoveCharacter(text, " ");
        }

        public static string RemoveCharacter(string text, string character)
        {
            return text.Replace(character, string.Empty);
        }

        /// <summary>
        /// The image as JPEG bytes, the smallest form the database keeps for photos.
        /// </summary>
        public static byte[] OptimiseImageToBytes(Image image)
        {
            if (image == null)
                return null;
            using (MemoryStream ms = new MemoryStream())
            {
                image.Save(ms, ImageFormat.Jpeg);
                return ms.ToArray();
            }
        }

        public static Image byteArrayToImage(byte[] bytes)
        {
            if (bytes == null || bytes.Length == 0)
                return null;
            return Image.FromStream(new MemoryStream(bytes));
        }
    }
}
