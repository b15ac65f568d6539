/*
 * Groups one booking with the employee, supplier, purchase order and bed item it relates to; all
 * are plain settable properties, null until assigned, with no logic.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ATMBookingProfile
    {
        public int ID
        {
            get;
            set;
        }

        public ATMBooking ATMBooking
        {
            get;
            set;
        }

        public Employee Employee
        {
            get;
            set;
        }

        public Supplier Supplier
        {
            get;
            set;
        }

        public PurchaseOrder PurchaseOrder
        {
            get;
            set;
        }

        public AccommodationBed BedItem
        { get; set; }
    }
}
