/*
 * Pairs a booking ID with an address through private fields whose accessors pass values straight
 * through, unchecked; the ID starts at 0 and the address at null.
 */
namespace NorlaVio.Presentation.PE
{
    public class Accommodation
    {
        private int _AccommodationBookingID;
        private string _AccommAddress;

        public int AccommodationBookingID
        {
            get { return _AccommodationBookingID; }
            set { _AccommodationBookingID = value; }
        }

        public string AccommAddress
        {
            get { return _AccommAddress; }
            set { _AccommAddress = value; }
        }
    }
}
