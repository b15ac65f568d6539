using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for RosterDays.
	/// </summary>	
	public class RosterDays
	{

		/// <summary>
		/// Returns an List&gt;RosterDay&lt; with all the records from the RosterDays table.
		/// </summary>
		public static List<RosterDay> Find()
		{
			return DAL.RosterDays.SelectAll();
		}

		/// <summary>
		/// Finds a row in the RosterDays table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the RosterDays table.</returns>
		public static RosterDay FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.RosterDays.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the RosterDays table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterDayFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RosterDay&gt;</returns>
		public static List<RosterDay> FindBy(RosterDayFields fieldName, Object value)
		{
			return DAL.RosterDays.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the RosterDays table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterDayFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RosterDay&gt;</returns>
		public static List<RosterDay> FindBy(RosterDayFields fieldName, string operatorType, Object value)
		{
			// The operator is a free string and is not checked here before it is passed on.
			return DAL.RosterDays.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the RosterDays table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterDayFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RosterDay&gt;</returns>
		public static List<RosterDay> FindBy(RosterDayFields fieldName, Object value, RosterDayFields sortField)
		{
			return DAL.RosterDays.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the RosterDays table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterDayFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RosterDay&gt;</returns>
		public static List<RosterDay> FindBy(RosterDayFields fieldName, string operatorType, Object value, RosterDayFields sortField)
		{
			// The sort field must be a RosterDayFields value, so ordering is limited to the fields
			// that enum defines.
			return DAL.RosterDays.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new RosterDay or update an existing one.
		/// </summary>
		/// <param name="rosterday">RosterDay. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref RosterDay rosterday)
		{
			bool isSuccess = false;

			// Whether the row exists decides the path. Any ID with no existing row takes the
			// insert path.
			if (DAL.RosterDays.SelectById(rosterday.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.RosterDays.Update(rosterday);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.RosterDays.Insert(ref rosterday);
			}
			// False comes straight from the data layer; this method does not retry.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the RosterDays table.
		/// </summary>
		/// <param name="rosterday">A RosterDay object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(RosterDay rosterday)
		{
			// Removes only the row for the given RosterDay.
			return DAL.RosterDays.Delete(rosterday);
		}
	}
} // end of root namespace
