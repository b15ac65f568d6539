using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
	/// Contains the business-layer logic for the ATM bookings.
	/// </summary>
    public class ATMBookings
    {
		/// <summary>
		/// Retrieve a list of ATM bookings.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> Find()
		{
			// Pure pass-through to the data layer; this layer adds no filtering, caching or
			// validation of its own.
			return DataAccessLayer.ATMBookings.SelectAll();
		}

		/// <summary>
		/// Gets an ATM booking.
		/// </summary>
		public static BusinessEntities.ATMBooking FindByID(int ID)
		{
			// Whatever the data layer returns for an unknown ID is passed straight back; Save
			// below treats a null here as "not stored yet".
			return DataAccessLayer.ATMBookings.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName, object value)
		{
			return DataAccessLayer.ATMBookings.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName, string operatorType, object value)
		{
			// The operator string is handed on unchanged, so its accepted values are set by the
			// data layer, not checked here.
			return DataAccessLayer.ATMBookings.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.ATMBookingFields fieldName2, string operatorType2, object value2)
		{
			// Two conditions with no join operand; how they are combined is decided entirely by
			// the data layer overload.
			return DataAccessLayer.ATMBookings.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.ATMBookingFields fieldName2, string operatorType2, object value2, BusinessEntities.Constants.ATMBookingFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.ATMBookings.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.ATMBookingFields fieldName2, string operatorType2, object value2, BusinessEntities.Constants.ATMBookingFields fieldName3, string operatorType3, object value3, BusinessEntities.Constants.ATMBookingFields fieldName4, string operatorType4, object value4)
		{
			// The widest ATM booking query takes four conditions; a fifth needs a new overload in
			// both layers.
			return DataAccessLayer.ATMBookings.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2, fieldName3, operatorType3, value3, fieldName4, operatorType4, value4);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName, object value, BusinessEntities.Constants.ATMBookingFields sortField)
		{
			return DataAccessLayer.ATMBookings.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of ATM bookings by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.ATMBooking> FindBy(BusinessEntities.Constants.ATMBookingFields fieldName, string operatorType, object value, BusinessEntities.Constants.ATMBookingFields sortField)
		{
			// The sort field is forwarded as is; sort direction is not chosen here.
			return DataAccessLayer.ATMBookings.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves an ATM booking.
		/// </summary>
		public static bool Save(ref BusinessEntities.ATMBooking atmbooking)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.ATMBookings.SelectById(atmbooking.ID) != null)
			{
				success = DataAccessLayer.ATMBookings.Update(atmbooking);
			}
			else
			{
				// Passed by ref so the data layer can replace the caller's object, for example to
				// give it its new ID; the caller sees that change through its own ref.
				success = DataAccessLayer.ATMBookings.Insert(ref atmbooking);
			}

			return success;
		}

		/// <summary>
		/// Deletes an ATM booking.
		/// </summary>
		public static bool Delete(BusinessEntities.ATMBooking atmbooking)
		{
			// The result of the data layer delete is returned unchanged; false is not turned into
			// an exception here.
			return DataAccessLayer.ATMBookings.Delete(atmbooking);
		}
    }
}
