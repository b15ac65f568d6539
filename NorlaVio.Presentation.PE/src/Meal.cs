/*
 * Pairs a meal booking ID with a supplier name through private fields whose accessors pass values
 * through unchecked.
 */
namespace NorlaVio.Presentation.PE
{
    public class Meal
    {
        private int _MealBookingID;
        private string _MealSupplier;

        public int MealBookingID
        {
            get { return _MealBookingID; }
            set { _MealBookingID = value; }
        }

        public string MealSupplier
        {
            get { return _MealSupplier; }
            set { _MealSupplier = value; }
        }
    }
}
