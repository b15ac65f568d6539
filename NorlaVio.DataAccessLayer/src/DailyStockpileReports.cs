/*
 * Stores and reads DailyStockpileReport records in the DailyStockpileReports table through static
 * methods, each of which gets its own connection and command from DataConnection and closes it
 * when its using block ends. Queries are put together as SQL text from the column-name strings and
 * from the DailyStockpileReportFields enum names, with the values supplied as parameters. Rows
 * pass through ToObject to become objects and then through LoadObjects or LoadObject before they
 * are returned. Insert sets the generated ID on the caller's object, update and delete locate the
 * row by ID, and every write returns whether at least one row was affected.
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
    // Class: DailyStockpileReports (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class DailyStockpileReports : DataAccessObject
	{        
        /// <summary>
        /// Table and column names shared by the SQL text and the reader lookups in ToObject; each
        /// must be spelled as the database has it.
        /// </summary>
        private static String 
                _tableName = "DailyStockpileReports",
				_ID = "ID",
				_ReportDate = "ReportDate",
				_Activity = "Activity",
				_Stockpile = "Stockpile",
				_Amount = "Amount";

        #region Select Methods

		/// <summary>
		/// Get a List of all the DailyStockpileReport records from the database.
		/// </summary>
		/// <returns>List&lt;DailyStockpileReport&gt;</returns>
		public static List<DailyStockpileReport> SelectAll()
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Selects every row and column without sorting, so the list order is up to the
				// server and an empty table yields an empty list.
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}
	
		/// <summary>
		/// Returns a DailyStockpileReport from the database
		/// </summary>
		/// <returns>DailyStockpileReport</returns>
		public static DailyStockpileReport SelectById(int id) 
		{
			// A new object acts as the "not found" result, and its ID is tested after the query.
			DailyStockpileReport dailystockpilereport = new DailyStockpileReport();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
				 	// The loop keeps only the last row read; with ID as the key this is the single
				 	// matching row.
				 	dailystockpilereport = ToObject(reader);	
				}
			}
            // If no row came back, or the row's ID is 0 or below, the caller gets null instead of
            // an empty object.
            if (dailystockpilereport.ID > 0)
            {
                return LoadObject(dailystockpilereport);
            }
            else
            {
                return null;
            }
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName, object value)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The enum member's name is used as the column name, so it must equal a column of
				// the table; for example Stockpile with "North" gives WHERE Stockpile = @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName, string operatorType, object value)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// operatorType goes through CheckOperator before it is put in the text, and the
				// value stays bound, so Amount with "<" and 500 reads WHERE Amount < @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName1, string operatorType1, object value1, DailyStockpileReportFields fieldName2, string operatorType2, object value2)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Each condition has its own operator, and the two are always joined with AND.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName1, string operatorType1, object value1, string joinOperand, DailyStockpileReportFields fieldName2, string operatorType2, object value2)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The join word is put between the two conditions just as given, so "OR" returns
				// rows that meet either condition.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName1, string operatorType1, object value1, string joinOperand1, DailyStockpileReportFields fieldName2, string operatorType2, object value2, string joinOperand2, DailyStockpileReportFields fieldName3, string operatorType3, object value3)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// With no parentheses SQL's own precedence holds, where AND is evaluated before
				// OR, so "AND" then "OR" means (cond1 AND cond2) OR cond3.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName, object value, DailyStockpileReportFields sortField)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The equality filter is followed by ORDER BY on the sort field, which sorts
				// ascending because no direction is named.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		public static List<DailyStockpileReport> SelectBy(DailyStockpileReportFields fieldName, string operatorType, object value, DailyStockpileReportFields sortField)
		{	
			List<DailyStockpileReport> dailystockpilereports = new List<DailyStockpileReport>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Same as above, but with a checked operator in place of "=", for example
				// ReportDate ">=" a date, sorted by Stockpile.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					dailystockpilereports.Add(ToObject(reader));
				}
			}
			return LoadObjects(dailystockpilereports);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a DailyStockpileReport record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailystockpilereport">DailyStockpileReport</param>
		/// <returns>bool</returns>
		public static bool Insert(ref DailyStockpileReport dailystockpilereport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// ID is not inserted; SET @ID = SCOPE_IDENTITY() in the same batch returns the
				// identity value created by this INSERT through the output parameter.
				string sql = "INSERT INTO " + _tableName + " (" + _ReportDate + ", " + _Activity + ", " + _Stockpile + ", " + _Amount + ") VALUES (@ReportDate, @Activity, @Stockpile, @Amount) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ReportDate", dailystockpilereport.ReportDate);
				AddParameter(comm, "Activity", dailystockpilereport.Activity);
				AddParameter(comm, "Stockpile", dailystockpilereport.Stockpile);
				AddParameter(comm, "Amount", dailystockpilereport.Amount);
				// This declares the Int32 output parameter that receives the new ID, and the next
				// line keeps a reference to read it later.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// Must run after ExecuteNonQuery, because the output value exists only once the
				// batch has run; the ID is set on the object the caller passed by ref.
				dailystockpilereport.ID = (int)idOutput.Value;
			}
			// One inserted row makes the affected count 1, which becomes true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a DailyStockpileReport record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailystockpilereport">DailyStockpileReport</param>
		/// <returns>bool</returns>
		public static bool Update(DailyStockpileReport dailystockpilereport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// Overwrites all four data columns of the row whose ID matches, so the object
				// should be fully populated before this is called.
				string sql = "UPDATE " + _tableName + " SET " + _ReportDate + "=@ReportDate, " + _Activity + "=@Activity, " + _Stockpile + "=@Stockpile, " + _Amount + "=@Amount WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", dailystockpilereport.ID);
				AddParameter(comm, "ReportDate", dailystockpilereport.ReportDate);
				AddParameter(comm, "Activity", dailystockpilereport.Activity);
				AddParameter(comm, "Stockpile", dailystockpilereport.Stockpile);
				AddParameter(comm, "Amount", dailystockpilereport.Amount);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// False when no row carries this ID, since then nothing is updated.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a DailyStockpileReport record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="dailystockpilereport">DailyStockpileReport</param>
		/// <returns>bool</returns>
		public static bool Delete(DailyStockpileReport dailystockpilereport)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The row is found by ID alone; other property values on the object are ignored.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", dailystockpilereport.ID);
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
				// Removes every row; the return value below is false if the table was already
				// empty.
				string sql = "DELETE FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}

		#endregion
		
		#region Helper Methods

		/// <summary>
		/// Create a DailyStockpileReport object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>DailyStockpileReport</returns>
		private static DailyStockpileReport ToObject(IDataReader reader)
        {
			// Turns the current reader row into an object by column name, going through ToString
			// and Parse for the typed columns.
			DailyStockpileReport dailystockpilereport = new DailyStockpileReport();
			// ID is parsed without a DBNull check, so a NULL ID would make int.Parse fail.
			dailystockpilereport.ID = int.Parse(reader[_ID].ToString());
			
			// A NULL in any of these columns skips the assignment, so the property keeps the value
			// set by the constructor.
			if (reader[_ReportDate] != DBNull.Value)
			{
				dailystockpilereport.ReportDate = DateTime.Parse(reader[_ReportDate].ToString());
			}
			
			if (reader[_Activity] != DBNull.Value)
			{
				dailystockpilereport.Activity = reader[_Activity].ToString();
			}
			
			if (reader[_Stockpile] != DBNull.Value)
			{
				dailystockpilereport.Stockpile = reader[_Stockpile].ToString();
			}
			
			if (reader[_Amount] != DBNull.Value)
			{
				// Amount is parsed as an int, so a stored value with a fractional part would make
				// the parse fail.
				dailystockpilereport.Amount = int.Parse(reader[_Amount].ToString());
			}
			
			return dailystockpilereport;
        }

		/// <summary>
		/// Takes a DailyStockpileReport and returns a business ready DailyStockpileReport with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="dailystockpilereport">DailyStockpileReport</param>
		/// <returns>DailyStockpileReport</returns>
		private static DailyStockpileReport LoadObject(DailyStockpileReport dailystockpilereport)
        {
			// Hands back the object unchanged; no extra loading happens here.
			return dailystockpilereport;
        }

		/// <summary>
		/// Takes a Collection of DailyStockpileReport and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="dailystockpilereports">List&lt;DailyStockpileReport&gt;</param>
		/// <returns>List&lt;DailyStockpileReport&gt;</returns>
		private static List<DailyStockpileReport> LoadObjects(List<DailyStockpileReport> dailystockpilereports)
        {
            // Copies each object through LoadObject into a new list in the original order, so
            // callers receive a different list object from the one the select built.
            List<DailyStockpileReport> returnList = new List<DailyStockpileReport>();
            foreach (DailyStockpileReport dailystockpilereport in dailystockpilereports)
            {
				returnList.Add(LoadObject(dailystockpilereport));
            }
            return returnList;
        }
        
		#endregion
	}
}
