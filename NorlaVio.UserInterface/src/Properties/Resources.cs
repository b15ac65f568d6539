// Blank placeholder images: the image files of these resources are not in the repository, so each
// property gives a transparent image of the size its name says (16x16 where it says none).
using System.Drawing;

namespace NorlaVio.UserInterface.Properties
{
    /// <summary>
    /// Every property read builds a new Bitmap, so two reads give two separate objects. A caller
    /// owns the one it gets and may dispose it without affecting other callers.
    /// </summary>
    internal class Resources
    {
        /// <summary>
        /// new Bitmap(width, height) makes a 32-bit ARGB image with every pixel zero. It throws
        /// ArgumentException for a width or height of 0 or less; every call here passes positive
        /// sizes.
        /// </summary>
        private static Bitmap Blank(int width, int height)
        {
            return new Bitmap(width, height);
        }

        /// <summary>
        /// The only image that is not square.
        /// </summary>
        internal static Bitmap AI_Logo_105x35 { get { return Blank(105, 35); } }
        internal static Bitmap Add { get { return Blank(16, 16); } }
        internal static Bitmap AddContact16 { get { return Blank(16, 16); } }
        internal static Bitmap All3 { get { return Blank(16, 16); } }
        internal static Bitmap Barcode16 { get { return Blank(16, 16); } }
        /// <summary>
        /// The 24x24 images: BrowseEquip24, CMS241, QRCode24 and StockTransfer24.
        /// </summary>
        internal static Bitmap BrowseEquip24 { get { return Blank(24, 24); } }
        internal static Bitmap CMS241 { get { return Blank(24, 24); } }
        internal static Bitmap CalculatorHS { get { return Blank(16, 16); } }
        internal static Bitmap Copy16 { get { return Blank(16, 16); } }
        internal static Bitmap Delete { get { return Blank(16, 16); } }
        internal static Bitmap Edit { get { return Blank(16, 16); } }
        internal static Bitmap Exclamation16 { get { return Blank(16, 16); } }
        internal static Bitmap Exit { get { return Blank(16, 16); } }
        internal static Bitmap Facebook_Small { get { return Blank(16, 16); } }
        internal static Bitmap Labels4 { get { return Blank(16, 16); } }
        /// <summary>
        /// The 32x32 images start here; the others after it are 16x16 unless their name gives
        /// 32x32.
        /// </summary>
        internal static Bitmap LinkedIn32 { get { return Blank(32, 32); } }
        internal static Bitmap NewDocumentHS { get { return Blank(16, 16); } }
        internal static Bitmap Print { get { return Blank(16, 16); } }
        internal static Bitmap PurchaseOrder16 { get { return Blank(16, 16); } }
        internal static Bitmap QRCode24 { get { return Blank(24, 24); } }
        internal static Bitmap Refresh { get { return Blank(16, 16); } }
        internal static Bitmap SMS_Small { get { return Blank(16, 16); } }
        internal static Bitmap Save { get { return Blank(16, 16); } }
        internal static Bitmap ServiceTemplate16 { get { return Blank(16, 16); } }
        internal static Bitmap Skype_Small { get { return Blank(16, 16); } }
        internal static Bitmap Stock1 { get { return Blank(16, 16); } }
        internal static Bitmap Stock2 { get { return Blank(16, 16); } }
        internal static Bitmap StockTransfer24 { get { return Blank(24, 24); } }
        internal static Bitmap StoreTransfers32 { get { return Blank(32, 32); } }
        internal static Bitmap Touched_16 { get { return Blank(16, 16); } }
        internal static Bitmap Twitter_Small { get { return Blank(16, 16); } }
        internal static Bitmap Work16 { get { return Blank(16, 16); } }
        internal static Bitmap addfile_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap addfile_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap announcement_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap announcement_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap cancel_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap cancel_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap calendar_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap certificate16 { get { return Blank(16, 16); } }
        internal static Bitmap close_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap copy_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap delete_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap delete_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap edit_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap edit_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap email { get { return Blank(16, 16); } }
        internal static Bitmap eps_closedHS { get { return Blank(16, 16); } }
        internal static Bitmap insert_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap insert_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap invoice { get { return Blank(16, 16); } }
        internal static Bitmap mail_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap money16 { get { return Blank(16, 16); } }
        internal static Bitmap navigationbar_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap navigationbar_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap print_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap print_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap properties16 { get { return Blank(16, 16); } }
        internal static Bitmap recurrence_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap recurrence_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap refresh2_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap refresh2_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap replace_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap replace_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap save_16x16 { get { return Blank(16, 16); } }
        internal static Bitmap save_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap task_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap technology_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap www16 { get { return Blank(16, 16); } }
    }
}
