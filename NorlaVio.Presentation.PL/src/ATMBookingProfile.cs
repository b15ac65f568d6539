/*
 * Assembles a view profile for an ATM booking by loading the booking and attaching the employee,
 * supplier, purchase order and bed it points to through its ID fields. Both FindByID overloads
 * return a new profile even when the booking is missing, so callers get an empty profile rather
 * than null. The list method reuses the single-ID lookup for every booking.
 */
using System;
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class ATMBookingProfile
    {
        /// <summary>
        /// Each related record comes from its own business-layer call, keyed on the booking's
        /// EmployeeID, SupplierID, PurchaseOrderID and BedID.
        /// </summary>
        public static NorlaVio.Presentation.PE.ATMBookingProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.ATMBookingProfile objProfile = new NorlaVio.Presentation.PE.ATMBookingProfile();

            NorlaVio.BusinessEntities.ATMBooking objItem = NorlaVio.BusinessLogicLayer.ATMBookings.FindByID(nID);
            // When no booking has this ID, nothing is assigned to the profile and it is returned
            // blank.
            if (objItem != null)
            {
                objProfile.ATMBooking = objItem;

                NorlaVio.BusinessEntities.Employee objR = NorlaVio.BusinessLogicLayer.Employees.FindByID(objItem.EmployeeID);
                objProfile.Employee = objR;

                NorlaVio.BusinessEntities.Supplier objR0 = NorlaVio.BusinessLogicLayer.Suppliers.FindByID(objItem.SupplierID);
                objProfile.Supplier = objR0;

                NorlaVio.BusinessEntities.PurchaseOrder objR1 = NorlaVio.BusinessLogicLayer.PurchaseOrders.FindByID(objItem.PurchaseOrderID);
                objProfile.PurchaseOrder = objR1;

                NorlaVio.BusinessEntities.AccommodationBed objR2 = NorlaVio.BusinessLogicLayer.AccommodationBeds.FindByID(objItem.BedID);
                // BedItem is assigned only when a bed is found; the other related members take
                // each lookup's result as it is.
                if (objR2 != null)
                {
                    objProfile.BedItem = objR2;
                }
            }
            return objProfile;
        }

        public static NorlaVio.Presentation.PE.ATMBookingProfile FindByID(int nID, DateTime nDate)
        {
            NorlaVio.Presentation.PE.ATMBookingProfile objProfile = new NorlaVio.Presentation.PE.ATMBookingProfile();

            NorlaVio.BusinessEntities.ATMBooking objItem = NorlaVio.BusinessLogicLayer.ATMBookings.FindByID(nID);
            if (objItem != null)
            {
                objProfile.ATMBooking = objItem;
                // Both ToDate and FromDate on the loaded booking object are overwritten with
                // nDate, so both ends of the returned booking equal nDate instead of the stored
                // values.
                objProfile.ATMBooking.ToDate = nDate;
                objProfile.ATMBooking.FromDate = nDate;

                NorlaVio.BusinessEntities.Employee objR = NorlaVio.BusinessLogicLayer.Employees.FindByID(objItem.EmployeeID);
                objProfile.Employee = objR;

                NorlaVio.BusinessEntities.Supplier objR0 = NorlaVio.BusinessLogicLayer.Suppliers.FindByID(objItem.SupplierID);
                objProfile.Supplier = objR0;

                NorlaVio.BusinessEntities.PurchaseOrder objR1 = NorlaVio.BusinessLogicLayer.PurchaseOrders.FindByID(objItem.PurchaseOrderID);
                objProfile.PurchaseOrder = objR1;

                NorlaVio.BusinessEntities.AccommodationBed objR2 = NorlaVio.BusinessLogicLayer.AccommodationBeds.FindByID(objItem.BedID);
                if (objR2 != null)
                {
                    objProfile.BedItem = objR2;
                }
            }
            return objProfile;
        }

        public static List<NorlaVio.Presentation.PE.ATMBookingProfile> Find()
        {
            List<NorlaVio.Presentation.PE.ATMBookingProfile> objProfile = new List<NorlaVio.Presentation.PE.ATMBookingProfile>();

            List<NorlaVio.BusinessEntities.ATMBooking> Items = NorlaVio.BusinessLogicLayer.ATMBookings.Find();
            foreach (NorlaVio.BusinessEntities.ATMBooking objItem in Items)
            {
                // Each booking is loaded a second time through FindByID, so after the initial Find
                // every booking costs up to five more business-layer lookups.
                NorlaVio.Presentation.PE.ATMBookingProfile profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }
    }
}
