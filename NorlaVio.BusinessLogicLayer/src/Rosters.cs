using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for Rosters.
	/// </summary>	
	public class Rosters
	{

		/// <summary>
		/// Returns an List&gt;Roster&lt; with all the records from the Rosters table.
		/// </summary>
		public static List<Roster> Find()
		{
			return DAL.Rosters.SelectAll();
		}

		/// <summary>
		/// Finds a row in the Rosters table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the Rosters table.</returns>
		public static Roster FindByID(int ID)
		{
			return DAL.Rosters.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the Rosters table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindBy(RosterFields fieldName, Object value)
		{
			return DAL.Rosters.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the Rosters table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindBy(RosterFields fieldName, string operatorType, Object value)
		{
			return DAL.Rosters.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the Rosters table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindBy(RosterFields fieldName, Object value, RosterFields sortField)
		{
			return DAL.Rosters.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the Rosters table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindBy(RosterFields fieldName, string operatorType, Object value, RosterFields sortField)
		{
			return DAL.Rosters.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Finds the start date of a Roster using the provided  EmployeeID, ShiftID and RosterName.
		/// </summary>
		/// <param name="empID">EmpoyeeID int.</param>
		/// <param name="shiftID">ShiftID int.</param>
		/// <param name="rosterName">Roster Name string.</param>
		public static DateTime RosterStartDate(int empID, int shiftID, string rosterName)
		{
			// The final false asks for the start date; RosterEndDate passes true to the same
			// query. Swapping the flag swaps the meaning of the two methods.
			return DAL.Rosters.SelectRosterDate(empID, shiftID, rosterName, false);			
		}

		/// <summary>
		/// Finds the end date of a Roster using the provided  EmployeeID, ShiftID and RosterName.
		/// </summary>
		/// <param name="empID">EmpoyeeID int.</param>
		/// <param name="shiftID">ShiftID int.</param>
		/// <param name="rosterName">Roster Name string.</param>
		public static DateTime RosterEndDate(int empID, int shiftID, String rosterName)
		{
			// The final true asks for the end date; it mirrors RosterStartDate, which passes
			// false.
			return DAL.Rosters.SelectRosterDate(empID, shiftID, rosterName, true);
		}

		/// <summary>
		/// Returns a List&lt;string&gt; of distinct roster names.
		/// </summary>
		public static List<string> FindDistinctRosterName()
		{
			// Returns each roster name once, however many roster rows share that name.
			return DAL.Rosters.SelectDistinctRosterName();
		}

		/// <summary>
		/// Finds row(s) between two dates using the provided a FieldName and value pair.
		/// </summary>
		/// <param name="fieldName1">A RosterFields object.</param>
		///  <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">An System.Object.</param>		
		/// <param name="fieldName2">A RosterFields object.</param>
		/// <param name="value2">An System.Object.</param>
		/// <param name="value3">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindBetween(RosterFields fieldName1, string operatorType1,
			Object value1, RosterFields fieldName2, Object value2, Object value3)
		{
			// The first condition uses the given operator. The second field is bounded by value2
			// and value3, so pass the lower bound first.
			return DAL.Rosters.SelectBetween(fieldName1, operatorType1, value1, fieldName2, value2, value3);
		}

		/// <summary>
		/// Finds a row(s) in the Rosters table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindDynamic(string select, RosterFields fieldName, string operatorType, Object value)
		{
			// The select text is passed to the data layer unchanged and together with the filter.
			// Its expected format is defined there, not in this layer.
			return DAL.Rosters.SelectDynamic(select, fieldName, operatorType, value);
		}

		/// <summary>
		/// Finds a row(s) in the Rosters table using the provided 2 FieldName/value pairs.
		/// </summary>
		/// <param name="fieldName1">A RosterFields object.</param>
		/// <param name="operatorType1">An OperatorType object.</param>
		/// <param name="value1">An System.Object.</param>
		/// <param name="fieldName2">A RosterFields object.</param>
		/// <param name="operatorType2">An OperatorType object.</param>
		/// <param name="value2">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindDynamic(string select, RosterFields fieldName1, string operatorType1, Object value1, 
									RosterFields fieldName2, string operatorType2, Object value2)
		{
			// These two conditions take no join operand, so the data layer decides how they are
			// combined.
			return DAL.Rosters.SelectDynamic(select, fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Finds a row(s) in the Rosters table using the provided 3 FieldName/value pairs.
		/// </summary>
		/// <param name="fieldName1">A RosterFields object.</param>
		/// <param name="operatorType1">An OperatorType object.</param>
		/// <param name="value1">An System.Object.</param>
		/// <param name="fieldName2">A RosterFields object.</param>
		/// <param name="operatorType2">An OperatorType object.</param>
		/// <param name="value2">An System.Object.</param>
		/// <param name="fieldName3">A RosterFields object.</param>
		/// <param name="operatorType3">An OperatorType object.</param>
		/// <param name="value3">An System.Object.</param>
		/// <returns>List&lt;Roster&gt;</returns>
		public static List<Roster> FindDynamic(string select, RosterFields fieldName1, string operatorType1, Object value1,
									RosterFields fieldName2, string operatorType2, Object value2,
									RosterFields fieldName3, string operatorType3, Object value3)
		{
			// Three conditions with no join operands; how they are combined is decided by the data
			// layer, as in the two-condition overload.
			return DAL.Rosters.SelectDynamic(select, fieldName1, operatorType1, value1, fieldName2, operatorType2, value2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Use this SAVE method to insert a new Roster or update an existing one.
		/// </summary>
		/// <param name="roster">Roster. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref Roster roster)
		{
			bool isSuccess = false;

			// Any ID with no existing row, including one never assigned, is taken as new and
			// inserted.
			if (DAL.Rosters.SelectById(roster.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.Rosters.Update(roster);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.Rosters.Insert(ref roster);
			}
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the Rosters table.
		/// </summary>
		/// <param name="roster">A Roster object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(Roster roster)
		{
			// Removes only the row matching the given Roster.
			return DAL.Rosters.Delete(roster);
		}
	}
} // end of root namespace
