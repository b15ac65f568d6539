/*
 * Pairs a travel booking ID with a supplier name through private fields whose accessors pass
 * values through unchecked; the ID starts at 0.
 */
namespace NorlaVio.Presentation.PE
{
    public class Travel
    {
        private int _TravelBookingID;
        private string _TravelSupplier;

        public int TravelBookingID
        {
            get { return _TravelBookingID; }
            set { _TravelBookingID = value; }
        }

        public string TravelSupplier
        {
            get { return _TravelSupplier; }
            set { _TravelSupplier = value; }
        }
    }
}
