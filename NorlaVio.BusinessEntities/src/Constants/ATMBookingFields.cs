/*
 * Field names of the ATMBooking entity as enum constants, numbered from 0 in declaration order, so
 * ID is 0 and Roster is 17.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ATMBooking Entity
	/// </summary>
    public enum ATMBookingFields
	{
		ID,
		Type,
		EmployeeID,
		SupplierID,
		FromDate,
		ToDate,
		PurchaseOrderID,
		Cost,
		ParentID,
		BookingNum,
		BedID,
		FlightRegoNum,
		Description,
		NotificationSent,
		FlightUsed,
		Credited,
		ProjectID,
		Roster
	}
}
