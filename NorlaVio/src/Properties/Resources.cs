// Blank placeholder images: the image files of these resources are not in the repository, so each
// property gives a transparent image of the size its name says (16x16 where it says none).
using System.Drawing;

namespace NorlaVio.Properties
{
    /// <summary>
    /// Every property calls Blank on each read and caches nothing, so two reads of the same
    /// property give two separate Bitmap objects, and each caller owns, and should dispose, the one
    /// it receives.
    /// </summary>
    internal class Resources
    {
        /// <summary>
        /// The Bitmap(width, height) constructor uses Format32bppArgb, so each pixel takes 4 bytes;
        /// a width or height of zero or less makes the constructor throw ArgumentException.
        /// </summary>
        private static Bitmap Blank(int width, int height)
        {
            return new Bitmap(width, height);
        }

        /// <summary>
        /// A 16x16 image holds 256 pixels, which is 1024 bytes of pixel data at 4 bytes each.
        /// </summary>
        internal static Bitmap All3 { get { return Blank(16, 16); } }
        internal static Bitmap Backup { get { return Blank(16, 16); } }
        internal static Bitmap BrowseEquip1 { get { return Blank(16, 16); } }
        internal static Bitmap BrowseEquip2 { get { return Blank(16, 16); } }
        /// <summary>
        /// A trailing 24 in the name gives 24x24, which is 576 pixels or 2304 bytes of pixel data.
        /// </summary>
        internal static Bitmap BrowsePOrders24 { get { return Blank(24, 24); } }
        internal static Bitmap CRUDPOrders24 { get { return Blank(24, 24); } }
        /// <summary>
        /// Names ending in 32 or 32x32 give 32x32, which is 1024 pixels or 4096 bytes, four times a
        /// 16x16 image.
        /// </summary>
        internal static Bitmap Calendar_32 { get { return Blank(32, 32); } }
        internal static Bitmap Calendar_scheduleHS { get { return Blank(16, 16); } }
        internal static Bitmap Client_32 { get { return Blank(32, 32); } }
        internal static Bitmap Clock { get { return Blank(16, 16); } }
        internal static Bitmap Courier { get { return Blank(16, 16); } }
        internal static Bitmap Crew32 { get { return Blank(32, 32); } }
        internal static Bitmap Customers { get { return Blank(16, 16); } }
        internal static Bitmap DocCategories24 { get { return Blank(24, 24); } }
        internal static Bitmap EmpBookings { get { return Blank(16, 16); } }
        internal static Bitmap Employees { get { return Blank(16, 16); } }
        internal static Bitmap EquipCategories24 { get { return Blank(24, 24); } }
        internal static Bitmap Exclamation16 { get { return Blank(16, 16); } }
        internal static Bitmap Filter24 { get { return Blank(24, 24); } }
        internal static Bitmap Gannt16 { get { return Blank(16, 16); } }
        internal static Bitmap Group24 { get { return Blank(24, 24); } }
        internal static Bitmap Hazards16 { get { return Blank(16, 16); } }
        internal static Bitmap Hazards24 { get { return Blank(24, 24); } }
        internal static Bitmap Help24 { get { return Blank(24, 24); } }
        internal static Bitmap IDCard { get { return Blank(16, 16); } }
        internal static Bitmap KnowledgeBase1 { get { return Blank(16, 16); } }
        internal static Bitmap Loud_Hailer24 { get { return Blank(24, 24); } }
        /// <summary>
        /// NorlavioB_Smaller has no number in its name, so it gets the 16x16 size used for unsized
        /// names.
        /// </summary>
        internal static Bitmap NorlavioB_Smaller { get { return Blank(16, 16); } }
        internal static Bitmap Orange_Down_Arrow { get { return Blank(16, 16); } }
        internal static Bitmap People { get { return Blank(16, 16); } }
        internal static Bitmap Phone { get { return Blank(16, 16); } }
        internal static Bitmap Phone2 { get { return Blank(16, 16); } }
        internal static Bitmap PhoneBook { get { return Blank(16, 16); } }
        internal static Bitmap Prefs1 { get { return Blank(16, 16); } }
        internal static Bitmap Prefs2 { get { return Blank(16, 16); } }
        internal static Bitmap Prefs3 { get { return Blank(16, 16); } }
        /// <summary>
        /// In Q2_24 only the trailing 24 sets the size; the 2 inside the name does not.
        /// </summary>
        internal static Bitmap Q2_24 { get { return Blank(24, 24); } }
        internal static Bitmap Roster2 { get { return Blank(16, 16); } }
        internal static Bitmap SMS32 { get { return Blank(32, 32); } }
        internal static Bitmap SQLTransfer24 { get { return Blank(24, 24); } }
        internal static Bitmap Suppliers24 { get { return Blank(24, 24); } }
        internal static Bitmap Tools { get { return Blank(16, 16); } }
        internal static Bitmap Tools4 { get { return Blank(16, 16); } }
        internal static Bitmap TrafficLights { get { return Blank(16, 16); } }
        internal static Bitmap User { get { return Blank(16, 16); } }
        internal static Bitmap Worker0a { get { return Blank(16, 16); } }
        /// <summary>
        /// The leading digits in _104_index_cards and _33_cabinet are part of the name and not a
        /// size, so both images are 16x16.
        /// </summary>
        internal static Bitmap _104_index_cards { get { return Blank(16, 16); } }
        internal static Bitmap _33_cabinet { get { return Blank(16, 16); } }
        internal static Bitmap booking_icon2 { get { return Blank(16, 16); } }
        internal static Bitmap box { get { return Blank(16, 16); } }
        internal static Bitmap boxes { get { return Blank(16, 16); } }
        /// <summary>
        /// For the certificate images the trailing number sets the size: certificate2_16 is 16x16,
        /// certificate2_24 is 24x24 and certificate32 is 32x32; the 2 in the first two names is not
        /// a size.
        /// </summary>
        internal static Bitmap certificate2_16 { get { return Blank(16, 16); } }
        internal static Bitmap certificate2_24 { get { return Blank(24, 24); } }
        internal static Bitmap certificate32 { get { return Blank(32, 32); } }
        internal static Bitmap checklist32 { get { return Blank(32, 32); } }
        internal static Bitmap chklst { get { return Blank(16, 16); } }
        internal static Bitmap close_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap doc03 { get { return Blank(16, 16); } }
        internal static Bitmap family_tree_icon { get { return Blank(16, 16); } }
        internal static Bitmap money24 { get { return Blank(24, 24); } }
        /// <summary>
        /// punchclock2_32x32 follows the 32x32 suffix, and the 2 before the suffix is not a size.
        /// </summary>
        internal static Bitmap punchclock2_32x32 { get { return Blank(32, 32); } }
        internal static Bitmap showtestreport_32x32 { get { return Blank(32, 32); } }
        /// <summary>
        /// stock_control, van_2, work and worker carry no size number (the 2 in van_2 is not one),
        /// so each is 16x16.
        /// </summary>
        internal static Bitmap stock_control { get { return Blank(16, 16); } }
        internal static Bitmap van_2 { get { return Blank(16, 16); } }
        internal static Bitmap work { get { return Blank(16, 16); } }
        internal static Bitmap worker { get { return Blank(16, 16); } }
    }
}
