/*
 * Reads and writes rows of the Tips table through static methods, each of which opens its own
 * connection from DataConnection inside a using block, builds SQL text from the name strings below
 * or from TipFields enum names, and binds values through AddParameter. Every select method streams
 * reader rows through ToObject into Tip objects, then hands them to LoadObjects, which routes each
 * one through LoadObject. The SelectBy overloads combine one to three conditions, optional
 * operator strings passed through CheckOperator, optional join words and an optional ORDER BY.
 * Insert writes the generated key back into the caller's Tip, while Update, Delete and DeleteAll
 * report whether any row was affected.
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
    // Class: Tips (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class Tips : DataAccessObject
	{        
        /// <summary>
        /// Table and column names used to build the SQL. Insert and Update name columns with these
        /// strings, and ToObject reads the reader by them, so each must match a column of the Tips
        /// table.
        /// </summary>
        private static String 
                _tableName = "Tips",
				_ID = "ID",
				_Active = "Active",
				_Shown = "Shown",
				_Title = "Title",
				_Details = "Details";

        #region Select Methods

		/// <summary>
		/// Get a List of all the Tip records from the database.
		/// </summary>
		/// <returns>List&lt;Tip&gt;</returns>
		public static List<Tip> SelectAll()
		{	
			// SELECT * with no ORDER BY, so the list follows whatever row order the database
			// returns.
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				// The connection is opened only after the command is built. Leaving the using
				// block disposes it, even when an exception is thrown, so all rows are read inside
				// the block.
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			// Gives a new list holding the same Tip references; an empty table gives an empty
			// list, not null.
			return LoadObjects(tips);
		}
	
		/// <summary>
		/// Returns a Tip from the database
		/// </summary>
		/// <returns>Tip</returns>
		public static Tip SelectById(int id) 
		{
			Tip tip = new Tip();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the table and column names are formatted into the text; the id value
				// travels as the ID parameter.
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
				 	tip = ToObject(reader);	
				}
			}
            // When the reader returned no row, tip is still the instance made by new Tip(), and
            // this positive-ID test is what separates found from not found. For example,
            // SelectById(7) with no row 7 returns null, and a stored ID of 0 or below would also
            // give null.
            if (tip.ID > 0)
            {
                return LoadObject(tip);
            }
            else
            {
                return null;
            }
		}

		/// <summary>
		/// Equality filter on one column. The enum member's name is written into the SQL as the
		/// column name, so each TipFields name has to match a column of Tips.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName, object value)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// For example, if fieldName's name is Shown, the text becomes "SELECT * FROM Tips
				// WHERE Shown = @value".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// Same as the equality overload, but the comparison comes from operatorType.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName, string operatorType, object value)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The string returned by CheckOperator(operatorType) sits between the column name
				// and @value, with one space on each side.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		public static List<Tip> SelectBy(TipFields fieldName1, object value1, TipFields fieldName2, object value2)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// Like the two-condition equality overload, but each condition takes its own operator; the
		/// join is still AND.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName1, string operatorType1, object value1, TipFields fieldName2, string operatorType2, object value2)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// joinOperand is placed between the two conditions as given and does not pass through
		/// CheckOperator. The extra spaces around it do not change the SQL.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName1, string operatorType1, object value1, string joinOperand, TipFields fieldName2, string operatorType2, object value2)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// Three conditions are written left to right with no grouping, so SQL decides how mixed
		/// joins combine. For example, with OR then AND, a row that matches only the first
		/// condition is still returned.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName1, string operatorType1, object value1, string joinOperand1, TipFields fieldName2, string operatorType2, object value2, string joinOperand2, TipFields fieldName3, string operatorType3, object value3)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// Rows arrive sorted by sortField, and the list keeps that order because LoadObjects
		/// copies items in sequence.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName, object value, TipFields sortField)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		/// <summary>
		/// Combines the operator form of the filter with an ORDER BY on sortField.
		/// </summary>
		public static List<Tip> SelectBy(TipFields fieldName, string operatorType, object value, TipFields sortField)
		{	
			List<Tip> tips = new List<Tip>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					tips.Add(ToObject(reader));
				}
			}
			return LoadObjects(tips);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a Tip record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="tip">Tip</param>
		/// <returns>bool</returns>
		public static bool Insert(ref Tip tip)
		{
			// Holds the affected-row count from ExecuteNonQuery; an exception from the call
			// propagates instead of returning false.
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// ID is left out of the column list. SCOPE_IDENTITY, run in the same batch after
				// the INSERT, supplies the key produced by this insert.
				string sql = "INSERT INTO " + _tableName + " (" + _Active + ", " + _Shown + ", " + _Title + ", " + _Details + ") VALUES (@Active, @Shown, @Title, @Details) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "Active", tip.Active);
				AddParameter(comm, "Shown", tip.Shown);
				AddParameter(comm, "Title", tip.Title);
				AddParameter(comm, "Details", tip.Details);
				// Declared as an Int32 output parameter with no input value; idOutput keeps a
				// handle to it so the value can be read after the command runs.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// Read only after ExecuteNonQuery. The generated key is stored on the caller's
				// Tip, so after a successful call tip.ID identifies the new row.
				tip.ID = (int)idOutput.Value;
			}
			// One inserted row gives a count of 1, and so true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a Tip record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="tip">Tip</param>
		/// <returns>bool</returns>
		public static bool Update(Tip tip)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// All four non-key columns are overwritten from tip. A Tip with only one property
				// changed therefore writes its other current values back as well. The row is found
				// by ID, which itself is never changed.
				string sql = "UPDATE " + _tableName + " SET " + _Active + "=@Active, " + _Shown + "=@Shown, " + _Title + "=@Title, " + _Details + "=@Details WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", tip.ID);
				AddParameter(comm, "Active", tip.Active);
				AddParameter(comm, "Shown", tip.Shown);
				AddParameter(comm, "Title", tip.Title);
				AddParameter(comm, "Details", tip.Details);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// When no row has tip.ID, the count is 0 and the method returns false.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a Tip record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="tip">Tip</param>
		/// <returns>bool</returns>
		public static bool Delete(Tip tip)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				// Only tip.ID is used; the other properties of tip play no part in the delete.
				AddParameter(comm, "ID", tip.ID);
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
				// No WHERE clause, so every Tips row is removed; the result is true when at least
				// one row existed.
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
		/// Create a Tip object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>Tip</returns>
		private static Tip ToObject(IDataReader reader)
        {
			Tip tip = new Tip();
			// Columns are read by name, so their order in SELECT * does not matter, but each name
			// must be present in the result set.
			tip.ID = int.Parse(reader[_ID].ToString());
			
			// A NULL column is skipped, which leaves the property at whatever value new Tip() gave
			// it.
			if (reader[_Active] != DBNull.Value)
			{
				tip.Active = bool.Parse(reader[_Active].ToString());
			}
			
			if (reader[_Shown] != DBNull.Value)
			{
				// Handled like Active: the value is turned into text and parsed back into a bool.
				tip.Shown = bool.Parse(reader[_Shown].ToString());
			}
			
			if (reader[_Title] != DBNull.Value)
			{
				// Title and Details are copied as text; NULL leaves them as new Tip() set them.
				tip.Title = reader[_Title].ToString();
			}
			
			if (reader[_Details] != DBNull.Value)
			{
				tip.Details = reader[_Details].ToString();
			}
			
			return tip;
        }

		/// <summary>
		/// Takes a Tip and returns a business ready Tip with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="tip">Tip</param>
		/// <returns>Tip</returns>
		private static Tip LoadObject(Tip tip)
        {
			// Returns its argument as is. SelectById and LoadObjects route every result through
			// here, so any per-object loading added here reaches all the select methods.
			return tip;
        }

		/// <summary>
		/// Takes a Collection of Tip and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="tips">List&lt;Tip&gt;</param>
		/// <returns>List&lt;Tip&gt;</returns>
		private static List<Tip> LoadObjects(List<Tip> tips)
        {
            // Builds a new list with the same references in the same order, each passed through
            // LoadObject.
            List<Tip> returnList = new List<Tip>();
            foreach (Tip tip in tips)
            {
				returnList.Add(LoadObject(tip));
            }
            return returnList;
        }
        
		#endregion
	}
}
