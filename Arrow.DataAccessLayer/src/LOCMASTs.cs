/*
 * Maps rows of the LOCMAST table to LOCMAST objects and back, using static methods that each open
 * their own connection from DataConnection and dispose it before returning. Every select builds
 * SQL from the table name, a column name taken from a LOCMASTFields value, and optionally an
 * operator and a sort column; it binds the compared value as a parameter, turns each row into an
 * object with ToObject, then passes the list through LoadObjects. Insert, Update and Delete each
 * send one parameterised statement and report success when at least one row is affected. Insert
 * also writes the new RECNUM back into the caller's object. The column-name fields below are used
 * both in the SQL text and in the reader lookups.
 */
using System;
using System.Collections.Generic;
using System.Data;
using Arrow.BusinessEntities;
using Constants = Arrow.BusinessEntities.Constants;

namespace Arrow.DataAccessLayer
{
	/// <summary>
	/// This class is used to represent a LOCMASTs in a database.
	/// </summary>
	public class LOCMASTs : DataAccessObject
	{
		#region Private fields
    	// IMPORTANT: *** MUST ALL BE UPPER CASE ***
		private static string _tableName     = "LOCMAST";
		/// <summary>
		/// Key column: SelectById, Update and Delete filter on it and ToObject reads it. It is left
		/// out of the INSERT column list because Insert takes its value from SCOPE_IDENTITY
		/// instead.
		/// </summary>
		private static string _RECNUM         = "RECNUM";
		/// <summary>
		/// Each of these names appears in the INSERT and UPDATE column lists and in ToObject, so
		/// renaming one changes the SQL and the reader lookup together.
		/// </summary>
		private static string _STOCK_CODE     = "STOCK_CODE";
		private static string _STOCK_LOCATION   = "STOCK_LOCATION";
		private static string _STOCK_ALPHA    = "STOCK_ALPHA";
		private static string _STOCK_FILLER   = "STOCK_FILLER";
		private static string _STOCK_NAME_2     = "STOCK_NAME_2";
		private static string _ON_HAND_QTY    = "ON_HAND_QTY";
		private static string _ALLOCATED_QTY  = "ALLOCATED_QTY";
		private static string _BACKORDER_QTY  = "BACKORDER_QTY";
		private static string _ON_ORDER_QTY   = "ON_ORDER_QTY";
		private static string _SELLING_PRICE1 = "SELLING_PRICE1";
		private static string _SELLING_PRICE2 = "SELLING_PRICE2";
		private static string _SELLING_PRICE3 = "SELLING_PRICE3";
		private static string _LAST_COST      = "LAST_COST";
		#endregion
		
		#region Public methods
		/// <summary>
		/// Selects all LOCMASTs.
		/// </summary>
		/// <returns></returns>
		public static List<LOCMAST> SelectAll()
		{ 
			// Rows are collected inside the using block, and the connection is disposed before
			// LoadObjects runs.
			List<LOCMAST> locmasts = new List<LOCMAST>();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(connection, query);
				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				while(reader.Read())
				{
					locmasts.Add(ToObject(reader));
				}
			}
			// With no rows this returns a fresh empty list, never null. Otherwise LoadObjects
			// returns a new list holding the same objects in reader order.
			return (locmasts.Count > 0) ? LoadObjects(locmasts) : new List<LOCMAST>();
		}
	
		/// <summary>
		/// Finds LOCMAST by id.
		/// </summary>
		/// <param name="id"></param>
		/// <returns></returns>
		public static LOCMAST SelectById(int id)
		{ 
			// Starting from a new LOCMAST lets the RECNUM check below tell an empty result from a
			// found row, provided a new LOCMAST has a RECNUM of zero or less.
			LOCMAST locmast = new LOCMAST();
			using(IDbConnection connection = DataConnection.Connection())
			{
				string query = string.Format(
					"SELECT * FROM {0} WHERE {1}=@RECNUM",_tableName,_RECNUM);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "RECNUM", id);
				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				// If several rows ever matched, each one overwrites locmast, so the last row read
				// is returned.
				while(reader.Read())
				{
					locmast = ToObject(reader);
				}
			}
			// Returns null when no row was read and also when the stored row has a RECNUM of 0 or
			// below. For example, id 42 matching a row whose RECNUM is 42 returns that object
			// after LoadObject.
			return ((locmast.RECNUM > 0)) ? LoadObject(locmast) : null;
		}
	
		/// <summary>
		/// Return LOCMASTs by field name and value.
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <returns></returns>
		public static List<LOCMAST> SelectBy(Constants.LOCMASTFields fieldName, object value)
		{
			List<LOCMAST> locmasts = new List<LOCMAST>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				// The enum value's name is placed directly into the SQL as the column, so each
				// LOCMASTFields member must spell a real column. For example, STOCK_CODE with "A1"
				// gives "SELECT * FROM LOCMAST WHERE STOCK_CODE = @value" with "A1" bound to
				// @value.
				string query = "SELECT * FROM " + _tableName + 
							   " WHERE " + fieldName.ToString() + 
	                           " = @value";
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);
				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				while(reader.Read())
				{
					locmasts.Add(ToObject(reader));
				}
			}
			// The caller gets an empty list, not null, when nothing matches.
			return (locmasts.Count > 0) ? LoadObjects(locmasts) : new List<LOCMAST>();
		}
		
		
		
        /// <summary>
        /// Return LOCMASTs by field name, comparisonOperator, and value.
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="operatorType"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static List<LOCMAST> SelectBy(Constants.LOCMASTFields fieldName, string operatorType, object value)
        {
            List<LOCMAST> locmasts = new List<LOCMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the value is parameterised; CheckOperator lets only a known operator such as
                // "=", "<", ">=" or "LIKE" into the SQL and throws on any other, an empty string too.
                string query = "SELECT * FROM " + _tableName +
                               " WHERE " + fieldName.ToString() +
                               " " + CheckOperator(operatorType) + " @value";
                // The command shares the connection that the using block disposes, so all rows
                // must be read before the block ends.
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    locmasts.Add(ToObject(reader));
                }
            }
            // As with the other overloads, no match gives an empty list.
            return (locmasts.Count > 0) ? LoadObjects(locmasts) : new List<LOCMAST>();
        }
		

		
		/// <summary>
		/// Return LOCMASTs by field name, value and sort by field.
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		/// <returns></returns>
		public static List<LOCMAST> SelectBy(Constants.LOCMASTFields fieldName, object value, Constants.LOCMASTFields sortField)
		{
			List<LOCMAST> locmasts = new List<LOCMAST>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				// ORDER BY has no direction, so SQL sorts ascending on the column named by
				// sortField.
				string query = "SELECT * FROM " + _tableName + 
							   " WHERE " + fieldName.ToString() + 
								" = @value ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);
				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				while(reader.Read())
				{
					locmasts.Add(ToObject(reader));
				}
			}
			return (locmasts.Count > 0) ? LoadObjects(locmasts) : new List<LOCMAST>();
		}
		
		
		
		/// <summary>
		/// Return LOCMASTs by field name, value, sort by field and comparisonOperator.
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		/// <returns></returns>
		public static List<LOCMAST> SelectBy(Constants.LOCMASTFields fieldName, string operatorType, object value, Constants.LOCMASTFields sortField)
		{
			List<LOCMAST> locmasts = new List<LOCMAST>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				// Combines the operator-checked filter with an ascending sort. For example,
				// ON_HAND_QTY, ">", 0 and STOCK_CODE give "WHERE ON_HAND_QTY > @value ORDER BY
				// STOCK_CODE".
				string query = "SELECT * FROM " + _tableName + 
							   " WHERE " + fieldName.ToString() + 
	                           " " + CheckOperator(operatorType) + 
	                           " @value" + 
								" ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);
				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				while(reader.Read())
				{
					locmasts.Add(ToObject(reader));
				}
			}
			return (locmasts.Count > 0) ? LoadObjects(locmasts) : new List<LOCMAST>();
		}

		
		/// <summary>
		/// Inserts LOCMAST.
		/// </summary>
		/// <param name="locmast"></param>
		/// <returns></returns>
		public static bool Insert(ref LOCMAST locmast)
		{
			// Stays 0 if anything before ExecuteNonQuery throws, but an exception there leaves the
			// method without reaching the return.
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The statement ends with SET @RECNUM = SCOPE_IDENTITY(), which in SQL Server
				// yields the identity value generated by this INSERT within the same scope. That
				// value reaches the caller through the output parameter added below.
				string query = "INSERT INTO " + _tableName + " (" +
					_STOCK_CODE + ", " +
					_STOCK_LOCATION + ", " +
					_STOCK_ALPHA + ", " +
					_STOCK_FILLER + ", " +
					_STOCK_NAME_2 + ", " +
					_ON_HAND_QTY + ", " +
					_ALLOCATED_QTY + ", " +
					_BACKORDER_QTY + ", " +
					_ON_ORDER_QTY + ", " +
					_SELLING_PRICE1 + ", " +
					_SELLING_PRICE2 + ", " +
					_SELLING_PRICE3 + ", " +
					_LAST_COST + ") VALUES (" +
					"@STOCK_CODE, " +
					"@STOCK_LOCATION, " +
					"@STOCK_ALPHA, " +
					"@STOCK_FILLER, " +
					"@STOCK_NAME_2, " +
					"@ON_HAND_QTY, " +
					"@ALLOCATED_QTY, " +
					"@BACKORDER_QTY, " +
					"@ON_ORDER_QTY, " +
					"@SELLING_PRICE1, " +
					"@SELLING_PRICE2, " +
					"@SELLING_PRICE3, " +
					"@LAST_COST" +
					") SET @RECNUM = SCOPE_IDENTITY();";
				IDbCommand cmd = DataConnection.Command(connection, query);
				
				// Parameter names carry no @ here, while the SQL placeholders do. All thirteen
				// inserted columns get a parameter, matching the thirteen placeholders.
				AddParameter(cmd, "STOCK_CODE",   locmast.STOCK_CODE);
				AddParameter(cmd, "STOCK_LOCATION", locmast.STOCK_LOCATION);
				AddParameter(cmd, "STOCK_ALPHA",  locmast.STOCK_ALPHA);
				AddParameter(cmd, "STOCK_FILLER", locmast.STOCK_FILLER);
				AddParameter(cmd, "STOCK_NAME_2",   locmast.STOCK_NAME_2);				
				AddParameter(cmd, "ON_HAND_QTY",   locmast.ON_HAND_QTY);				
				AddParameter(cmd, "ALLOCATED_QTY",   locmast.ALLOCATED_QTY);				
				AddParameter(cmd, "BACKORDER_QTY",   locmast.BACKORDER_QTY);				
				AddParameter(cmd, "ON_ORDER_QTY",   locmast.ON_ORDER_QTY);				
				AddParameter(cmd, "SELLING_PRICE1",   locmast.SELLING_PRICE1);				
				AddParameter(cmd, "SELLING_PRICE2",   locmast.SELLING_PRICE2);				
				AddParameter(cmd, "SELLING_PRICE3",   locmast.SELLING_PRICE3);				
				AddParameter(cmd, "LAST_COST",   locmast.LAST_COST);

				// output parameter
				AddParameter(cmd, "RECNUM", null, DbType.Int32, ParameterDirection.Output);
				// The output parameter is fetched by name before execution so that its Value can
				// be read once the statement has run.
				IDataParameter idParam = (IDataParameter)cmd.Parameters["RECNUM"];
	
				// this insert command will retrieve the id of the LOCMAST and put it into
				// the variable that must be returned
				connection.Open();
				
				// cmd.ExecuteNonQuery() returns the number of rows effected
				result = cmd.ExecuteNonQuery();
				// The new key is written into the caller's object, so after a successful Insert
				// the same instance can be passed to Update or Delete.
				locmast.RECNUM = ((int)idParam.Value);
			}
			
			// True only when the INSERT affected at least one row.
			return (result > 0);
		}


		/// <summary>
		/// Updates LOCMAST.
		/// </summary>
		/// <param name="locmast"></param>
		/// <returns></returns>
		public static bool Update(LOCMAST locmast)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Every non-key column is overwritten from the object, so a partly filled LOCMAST
				// replaces stored values with whatever its unset properties hold.
				string query = "UPDATE " + _tableName + 
							   " SET " +
			   				   _STOCK_CODE + "=@STOCK_CODE, " +
							   _STOCK_LOCATION + "=@STOCK_LOCATION, " +
							   _STOCK_ALPHA + "=@STOCK_ALPHA, " +
							   _STOCK_FILLER + "=@STOCK_FILLER, " +
							   _STOCK_NAME_2 + "=@STOCK_NAME_2, " +
							   _ON_HAND_QTY + "=@ON_HAND_QTY, " +
			   				   _ALLOCATED_QTY + "=@ALLOCATED_QTY, " +
			   				   _BACKORDER_QTY + "=@BACKORDER_QTY, " +
			   				   _ON_ORDER_QTY + "=@ON_ORDER_QTY, " +
			   				   _SELLING_PRICE1 + "=@SELLING_PRICE1, " +
			   				   _SELLING_PRICE2 + "=@SELLING_PRICE2, " +
			   				   _SELLING_PRICE3 + "=@SELLING_PRICE3, " +
			   				   _LAST_COST + "=@LAST_COST " + 
			   				   "WHERE " + _RECNUM + "=@RECNUM";
				IDbCommand cmd = DataConnection.Command(connection, query);
				
				// RECNUM picks the row to change. An object never inserted or loaded matches
				// nothing, and Update then returns false.
				AddParameter(cmd, "RECNUM", locmast.RECNUM);
				AddParameter(cmd, "STOCK_CODE",   locmast.STOCK_CODE);
				AddParameter(cmd, "STOCK_LOCATION", locmast.STOCK_LOCATION);
				AddParameter(cmd, "STOCK_ALPHA",  locmast.STOCK_ALPHA);
				AddParameter(cmd, "STOCK_FILLER", locmast.STOCK_FILLER);
				AddParameter(cmd, "STOCK_NAME_2",   locmast.STOCK_NAME_2);				
				AddParameter(cmd, "ON_HAND_QTY",   locmast.ON_HAND_QTY);				
				AddParameter(cmd, "ALLOCATED_QTY",   locmast.ALLOCATED_QTY);				
				AddParameter(cmd, "BACKORDER_QTY",   locmast.BACKORDER_QTY);				
				AddParameter(cmd, "ON_ORDER_QTY",   locmast.ON_ORDER_QTY);				
				AddParameter(cmd, "SELLING_PRICE1",   locmast.SELLING_PRICE1);				
				AddParameter(cmd, "SELLING_PRICE2",   locmast.SELLING_PRICE2);				
				AddParameter(cmd, "SELLING_PRICE3",   locmast.SELLING_PRICE3);				
				AddParameter(cmd, "LAST_COST",   locmast.LAST_COST);
				
	
				// cmd.ExecuteNonQuery() returns the number of rows effected
				connection.Open();
				result = cmd.ExecuteNonQuery();
			}
			
			// False means no row had that RECNUM.
			return (result > 0);
		}
		
		
		/// <summary>
		/// Deletes LOCMAST.
		/// </summary>
		/// <param name="locmast"></param>
		/// <returns></returns>
		public static bool Delete(LOCMAST locmast)
		{
			int result = 0;
			using(IDbConnection connection = DataConnection.Connection())
			{
				// Only RECNUM is used, so the other properties of the passed object play no part
				// in which row is deleted.
				string query = string.Format(
					"DELETE FROM {0} WHERE {1}=@RECNUM",_tableName,_RECNUM);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "RECNUM", locmast.RECNUM);
				connection.Open();
				result = cmd.ExecuteNonQuery();
			}
			
			// False when no row with that RECNUM existed, for example on a second Delete of the
			// same object.
			return (result > 0);
		}
		#endregion

		#region Private methods
		/// <summary>
		/// Creates a LOCMAST from a DataReader.
		/// </summary>
		/// <param name="reader"></param>
		/// <returns></returns>
		private static LOCMAST ToObject(IDataReader reader)
		{
			LOCMAST locmast = new LOCMAST();
			// RECNUM is read with no DBNull check. A null key would become an empty string here
			// and make int.Parse throw.
			locmast.RECNUM = int.Parse(reader[_RECNUM].ToString());
	
			// A column that is NULL in the database is skipped, so the property keeps whatever
			// value a new LOCMAST gives it.
			if (reader[_STOCK_CODE] != DBNull.Value) {
				locmast.STOCK_CODE = reader[_STOCK_CODE].ToString();
			}
			
			if (reader[_STOCK_LOCATION] != DBNull.Value) {
				locmast.STOCK_LOCATION = reader[_STOCK_LOCATION].ToString();
			}

			if (reader[_STOCK_ALPHA] != DBNull.Value) {
				locmast.STOCK_ALPHA = reader[_STOCK_ALPHA].ToString();
			}
			
			if (reader[_STOCK_FILLER] != DBNull.Value) {
				locmast.STOCK_FILLER = reader[_STOCK_FILLER].ToString();
			}

			if (reader[_STOCK_NAME_2] != DBNull.Value) {
				locmast.STOCK_NAME_2 = reader[_STOCK_NAME_2].ToString();
			}

			if (reader[_ON_HAND_QTY] != DBNull.Value) {
				// Numeric columns round-trip through their string form, so Decimal.Parse uses the
				// same current culture that ToString produced. For example, a stored 12.50 comes
				// back as 12.50m.
				locmast.ON_HAND_QTY = Decimal.Parse(reader[_ON_HAND_QTY].ToString());
			}
			
			if (reader[_ALLOCATED_QTY] != DBNull.Value) {
				locmast.ALLOCATED_QTY = Decimal.Parse(reader[_ALLOCATED_QTY].ToString());
			}
			
			if (reader[_BACKORDER_QTY] != DBNull.Value) {
				locmast.BACKORDER_QTY = Decimal.Parse(reader[_BACKORDER_QTY].ToString());
			}
			
			if (reader[_ON_ORDER_QTY] != DBNull.Value) {
				locmast.ON_ORDER_QTY = Decimal.Parse(reader[_ON_ORDER_QTY].ToString());
			}
			
			if (reader[_SELLING_PRICE1] != DBNull.Value) {
				locmast.SELLING_PRICE1 = Decimal.Parse(reader[_SELLING_PRICE1].ToString());
			}
			
			if (reader[_SELLING_PRICE2] != DBNull.Value) {
				locmast.SELLING_PRICE2 = Decimal.Parse(reader[_SELLING_PRICE2].ToString());
			}
			
			if (reader[_SELLING_PRICE3] != DBNull.Value) {
				locmast.SELLING_PRICE3 = Decimal.Parse(reader[_SELLING_PRICE3].ToString());
			}
			
			if (reader[_LAST_COST] != DBNull.Value) {
				locmast.LAST_COST = Decimal.Parse(reader[_LAST_COST].ToString());
			}

			return locmast;
		}
		
		
		/// <summary>
		/// Loads a LOCMAST - use this to 
		/// load any FKs in LOCMAST.
		/// </summary>
		/// <param name="locmast"></param>
		/// <returns></returns>
		private static LOCMAST LoadObject(LOCMAST locmast)
		{
			// Returns the same instance unchanged. Every select result passes through here, so
			// per-row loading added later applies to SelectById and to all list results alike.
			return locmast;
		}
		
		/// <summary>
		/// Loads a List with LOCMASTs.
		/// </summary>
		/// <param name="locmasts"></param>
		/// <returns></returns>
		private static List<LOCMAST> LoadObjects(List<LOCMAST> locmasts)
		{
			// Builds a new list rather than changing the one passed in, keeping reader order. Each
			// entry is whatever LoadObject returns for that row.
			List<LOCMAST> rLOCMASTs = new List<LOCMAST>();
			foreach(LOCMAST locmast in locmasts)
			{
				rLOCMASTs.Add(LoadObject(locmast));
			}
			return rLOCMASTs;
		}
		#endregion
	}
}
