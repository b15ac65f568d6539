using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for RunningTotals.
	/// </summary>	
	public class RunningTotals
	{

		/// <summary>
		/// Returns an List&gt;RunningTotal&lt; with all the records from the RunningTotals table.
		/// </summary>
		public static List<RunningTotal> Find()
		{
			return DAL.RunningTotals.SelectAll();
		}

		/// <summary>
		/// Finds a row in the RunningTotals table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the RunningTotals table.</returns>
		public static RunningTotal FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.RunningTotals.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the RunningTotals table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RunningTotalFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RunningTotal&gt;</returns>
		public static List<RunningTotal> FindBy(RunningTotalFields fieldName, Object value)
		{
			return DAL.RunningTotals.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the RunningTotals table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RunningTotalFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RunningTotal&gt;</returns>
		public static List<RunningTotal> FindBy(RunningTotalFields fieldName, string operatorType, Object value)
		{
			return DAL.RunningTotals.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Finds a row(s) in the RunningTotals table using the provided a FieldName, value, SecondFieldName and Value.
		/// </summary>
		/// <param name="fieldName1">A RunningTotalFields object.</param>
		/// <param name="value1">An System.Object.</param>
		/// <param name="fieldName2">A RunningTotalFields object.</param>
		/// <param name="value2">An System.Object.</param>
		/// <returns>List&lt;RunningTotal&gt;</returns>
		public static List<RunningTotal> FindBy(RunningTotalFields fieldName1, Object value1, RunningTotalFields fieldName2,
			Object value2)
		{
			// This overload has two field and value pairs but no operators, so how each value is
			// compared is decided by the data layer.
			return DAL.RunningTotals.SelectBy(fieldName1, value1, fieldName2, value2);
		}

		/// <summary>
		/// Finds row(s) in the RunningTotals table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RunningTotalFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RunningTotal&gt;</returns>
		public static List<RunningTotal> FindBy(RunningTotalFields fieldName, Object value, RunningTotalFields sortField)
		{
			return DAL.RunningTotals.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the RunningTotals table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RunningTotalFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RunningTotal&gt;</returns>
		public static List<RunningTotal> FindBy(RunningTotalFields fieldName, string operatorType, Object value, RunningTotalFields sortField)
		{
			// The sort field must be a RunningTotalFields value, so ordering is limited to the
			// fields that enum defines.
			return DAL.RunningTotals.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new RunningTotal or update an existing one.
		/// </summary>
		/// <param name="runningtotal">RunningTotal. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref RunningTotal runningtotal)
		{
			bool isSuccess = false;

			// Any ID with no existing row is inserted as a new running total.
			if (DAL.RunningTotals.SelectById(runningtotal.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.RunningTotals.Update(runningtotal);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.RunningTotals.Insert(ref runningtotal);
			}
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the RunningTotals table.
		/// </summary>
		/// <param name="runningtotal">A RunningTotal object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(RunningTotal runningtotal)
		{
			// Removes only the row for the given RunningTotal.
			return DAL.RunningTotals.Delete(runningtotal);
		}

		/// <summary>
		/// Gets the running total activity for the input id.
		/// </summary>
		public static string GetRTotalActivity(int id)
		{
			// Returns the activity for one running total by its ID, as a string.
			return DAL.RunningTotals.GetRTotalActivity(id);
		}

		/// <summary>
		/// Opposite of IncreaseFigures
		/// </summary>
		public static bool ReduceFigures(decimal loadTonnes, string department, string activity, int formMonth)
		{
			// Adjusts the total for the given department, activity and month by loadTonnes, in the
			// opposite direction to IncreaseFigures. Calling both with the same arguments is meant
			// to cancel out. For example, reducing by 12.5 and then increasing by 12.5 for month 3
			// leaves that month's total unchanged.
			return DAL.RunningTotals.ReduceFigures(loadTonnes, department, activity, formMonth);
		}

		/// <summary>
		/// Opposite of ReduceFigures.
		/// </summary>
		public static bool IncreaseFigures(decimal loadTonnes, string department, string activity, int formMonth)
		{
			// Both the amount and the department, activity and month key are passed on unchanged,
			// so the same arguments must be used to undo a change made by ReduceFigures.
			return DAL.RunningTotals.IncreaseFigures(loadTonnes, department, activity, formMonth);
		}
	}
} // end of root namespace
