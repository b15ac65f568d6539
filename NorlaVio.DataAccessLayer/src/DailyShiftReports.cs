/*
 * Moves rows of the DailyShiftReports table to and from DailyShiftReport objects through static
 * methods that share no state beyond the column-name strings. Each method asks DataConnection for
 * its own connection and command, opens the connection inside a using block and builds SQL text
 * from the table and column names and from enum member names, while every compared or written
 * value goes in as a parameter through AddParameter. Read methods turn each row into an object
 * with ToObject and then pass the result through LoadObjects or LoadObject before returning it.
 * Insert writes the new identity back onto the caller's object, and update and delete locate the
 * row by ID.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
	// **********************************************************
    // Class: DailyShiftReports (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class DailyShiftReports : DataAccessObject
	{        
        /// <summary>
        /// These strings are the table and column names used in the SQL text and as reader column
        /// keys, so each one must match the table exactly; SubActivty is spelled as the column is,
        /// and changing it here without changing the table breaks the SQL and the reader lookups
        /// together.
        /// </summary>
        private static String 
                _tableName = "DailyShiftReports",
				_ID = "ID",
				_ReportDate = "ReportDate",
				_ReportSection = "ReportSection",
				_Department = "Department",
				_Shift = "Shift",
				_Crew = "Crew",
				_Activity = "Activity",
				_SubActivty = "SubActivty",
				_Actual = "Actual",
				_Target = "Target";

        #region Select Methods

		/// <summary>
		/// Get a List of all the DailyShiftReport records from the database.
		/// </summary>
		/// <returns>List&lt;DailyShiftReport&gt;</returns>
		public static List<DailyShiftReport> SelectAll()
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Sends no WHERE or ORDER BY, so rows come back in whatever order the server
				// chooses, and an empty table gives an empty list rather than null.
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}
	
		/// <summary>
		/// Returns a DailyShiftReport from the database
		/// </summary>
		/// <returns>DailyShiftReport</returns>
		public static DailyShiftReport SelectById(int id) 
		{
			// Starts from a fresh object so that the ID check below has a value to test when the
			// query returns no row.
			DailyShiftReport dailyshiftreport = new DailyShiftReport();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// ID is the key, so at most one row is expected; if several did match, each one
				// overwrites the last and only the final row is kept.
				while (reader.Read()) 
				{
				 	dailyshiftreport = ToObject(reader);	
				}
			}
            // A result is returned only when the ID is above zero, so a missing row or a stored ID
            // of 0 or less both give null to the caller.
            if (dailyshiftreport.ID > 0)
            {
                return LoadObject(dailyshiftreport);
            }
            else
            {
                return null;
            }
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName, object value)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The enum member name becomes the column name in the text, so each
				// DailyShiftReportFields member must be spelled like its column; for example Shift
				// with value 2 gives WHERE Shift = @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName, string operatorType, object value)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The operator text is passed through CheckOperator before it goes into the SQL,
				// and the value is still bound as @value, so a call with ">=" and 100 on Actual
				// reads WHERE Actual >= @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName1, object value1, DailyShiftReportFields fieldName2, object value2)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Both conditions are equality tests joined with AND, so a row is returned only
				// when it matches both values.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName1, string operatorType1, object value1, DailyShiftReportFields fieldName2, string operatorType2, object value2)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Same as the two-value form above, but each side takes its own operator, and the
				// two conditions are still always joined with AND.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName1, string operatorType1, object value1, string joinOperand, DailyShiftReportFields fieldName2, string operatorType2, object value2)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is placed between the two conditions exactly as given; for example
				// "OR" with Shift = 1 and Crew = "B" gives WHERE Shift = @value1 OR Crew =
				// @value2.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName1, string operatorType1, object value1, string joinOperand1, DailyShiftReportFields fieldName2, string operatorType2, object value2, string joinOperand2, DailyShiftReportFields fieldName3, string operatorType3, object value3)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No parentheses are added, so normal SQL precedence applies and AND binds tighter
				// than OR; "OR" then "AND" reads as cond1 OR (cond2 AND cond3), not (cond1 OR
				// cond2) AND cond3.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName, object value, DailyShiftReportFields sortField)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// ORDER BY is given with no direction, so SQL Server sorts the results ascending
				// on the chosen field.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		public static List<DailyShiftReport> SelectBy(DailyShiftReportFields fieldName, string operatorType, object value, DailyShiftReportFields sortField)
		{	
			List<DailyShiftReport> dailyshiftreports = new List<DailyShiftReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Combines the operator filter with ascending ORDER BY on sortField; the sort
				// column is named by the enum, so it does not have to be the filtered column.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailyshiftreports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailyshiftreports);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a DailyShiftReport record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailyshiftreport">DailyShiftReport</param>
		/// <returns>bool</returns>
		public static bool Insert(ref DailyShiftReport dailyshiftreport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// ID is left out of the column list because it is filled in by the server; the SET
				// after the INSERT copies SCOPE_IDENTITY(), the identity made in this statement's
				// scope, into the @ID output parameter in the same round trip.
				string sql = "INSERT INTO " + _tableName + " (" + _ReportDate + ", " + _ReportSection + ", " + _Department + ", " + _Shift + ", " + _Crew + ", " + _Activity + ", " + _SubActivty + ", " + _Actual + ", " + _Target + ") VALUES (@ReportDate, @ReportSection, @Department, @Shift, @Crew, @Activity, @SubActivty, @Actual, @Target) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ReportDate", dailyshiftreport.ReportDate);
				AddParameter(comm, "ReportSection", dailyshiftreport.ReportSection);
				AddParameter(comm, "Department", dailyshiftreport.Department);
				AddParameter(comm, "Shift", dailyshiftreport.Shift);
				AddParameter(comm, "Crew", dailyshiftreport.Crew);
				AddParameter(comm, "Activity", dailyshiftreport.Activity);
				AddParameter(comm, "SubActivty", dailyshiftreport.SubActivty);
				AddParameter(comm, "Actual", dailyshiftreport.Actual);
				AddParameter(comm, "Target", dailyshiftreport.Target);
				// This output parameter is declared as Int32 with no input value, and its
				// reference is kept so it can be read after the command has run.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// Output parameter values are only filled in after ExecuteNonQuery returns, so
				// this read must stay after the call; passing the object by ref means the caller
				// sees the new ID.
				dailyshiftreport.ID = (int)idOutput.Value;
			}
			// ExecuteNonQuery returns the number of rows affected, so a single-row insert gives 1
			// and true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a DailyShiftReport record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailyshiftreport">DailyShiftReport</param>
		/// <returns>bool</returns>
		public static bool Update(DailyShiftReport dailyshiftreport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// Every data column is written from the object, so fields the caller never set
				// overwrite the stored values with the object's defaults; only the row whose ID
				// matches is changed.
				string sql = "UPDATE " + _tableName + " SET " + _ReportDate + "=@ReportDate, " + _ReportSection + "=@ReportSection, " + _Department + "=@Department, " + _Shift + "=@Shift, " + _Crew + "=@Crew, " + _Activity + "=@Activity, " + _SubActivty + "=@SubActivty, " + _Actual + "=@Actual, " + _Target + "=@Target WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", dailyshiftreport.ID);
				AddParameter(comm, "ReportDate", dailyshiftreport.ReportDate);
				AddParameter(comm, "ReportSection", dailyshiftreport.ReportSection);
				AddParameter(comm, "Department", dailyshiftreport.Department);
				AddParameter(comm, "Shift", dailyshiftreport.Shift);
				AddParameter(comm, "Crew", dailyshiftreport.Crew);
				AddParameter(comm, "Activity", dailyshiftreport.Activity);
				AddParameter(comm, "SubActivty", dailyshiftreport.SubActivty);
				AddParameter(comm, "Actual", dailyshiftreport.Actual);
				AddParameter(comm, "Target", dailyshiftreport.Target);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// A count of zero means no row had this ID, so the method returns false instead of
			// throwing.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a DailyShiftReport record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailyshiftreport">DailyShiftReport</param>
		/// <returns>bool</returns>
		public static bool Delete(DailyShiftReport dailyshiftreport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the ID of the passed object is used; its other fields play no part in the
				// delete.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", dailyshiftreport.ID);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}
	
		/// <summary>
		/// Deletes all records from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <returns>bool</returns>
		public static bool DeleteAll()
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// With no WHERE clause every row in the table is removed.
				string sql = "DELETE FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// An already empty table deletes zero rows, so this returns false even though the call
			// did not fail.
			return result > 0;
		}

		#endregion
		
		#region Helper Methods

		/// <summary>
		/// Create a DailyShiftReport object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>DailyShiftReport</returns>
		private static DailyShiftReport ToObject(IDataReader reader)
        {
			// Each value is read by column name, converted to text and parsed into the property's
			// type, so the order of columns in SELECT * does not matter.
			DailyShiftReport dailyshiftreport = new DailyShiftReport();
			// ID has no DBNull check, so the ID column must always hold a value for int.Parse to
			// succeed.
			dailyshiftreport.ID = int.Parse(reader[_ID].ToString());
			
			// Each nullable column is copied only when it is not DBNull; a NULL leaves that
			// property at whatever the new object already holds.
			if (reader[_ReportDate] != DBNull.Value)
			{
				dailyshiftreport.ReportDate = DateTime.Parse(reader[_ReportDate].ToString());
			}
			
			if (reader[_ReportSection] != DBNull.Value)
			{
				dailyshiftreport.ReportSection = int.Parse(reader[_ReportSection].ToString());
			}
			
			if (reader[_Department] != DBNull.Value)
			{
				dailyshiftreport.Department = int.Parse(reader[_Department].ToString());
			}
			
			if (reader[_Shift] != DBNull.Value)
			{
				dailyshiftreport.Shift = int.Parse(reader[_Shift].ToString());
			}
			
			if (reader[_Crew] != DBNull.Value)
			{
				dailyshiftreport.Crew = reader[_Crew].ToString();
			}
			
			if (reader[_Activity] != DBNull.Value)
			{
				dailyshiftreport.Activity = reader[_Activity].ToString();
			}
			
			if (reader[_SubActivty] != DBNull.Value)
			{
				dailyshiftreport.SubActivty = reader[_SubActivty].ToString();
			}
			
			if (reader[_Actual] != DBNull.Value)
			{
				// Actual and Target are parsed as decimal, while ReportSection, Department and
				// Shift above are parsed as int.
				dailyshiftreport.Actual = decimal.Parse(reader[_Actual].ToString());
			}
			
			if (reader[_Target] != DBNull.Value)
			{
				dailyshiftreport.Target = decimal.Parse(reader[_Target].ToString());
			}
			
			return dailyshiftreport;
        }

		/// <summary>
		/// Takes a DailyShiftReport and returns a business ready DailyShiftReport with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="dailyshiftreport">DailyShiftReport</param>
		/// <returns>DailyShiftReport</returns>
		private static DailyShiftReport LoadObject(DailyShiftReport dailyshiftreport)
        {
			// Returns the same instance it is given, with no child objects attached and no fields
			// changed.
			return dailyshiftreport;
        }

		/// <summary>
		/// Takes a Collection of DailyShiftReport and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="dailyshiftreports">List&lt;DailyShiftReport&gt;</param>
		/// <returns>List&lt;DailyShiftReport&gt;</returns>
		private static List<DailyShiftReport> LoadObjects(List<DailyShiftReport> dailyshiftreports)
        {
            // Builds a new list in the same order as the input and holds the objects returned by
            // LoadObject, so with the LoadObject above it holds the same instances.
            List<DailyShiftReport> returnList = new List<DailyShiftReport>();
            foreach (DailyShiftReport dailyshiftreport in dailyshiftreports)
            {
				returnList.Add(LoadObject(dailyshiftreport));
            }
            return returnList;
        }
        
		#endregion
	}
}
