/*
 * Reads and writes rows of the InjuryResponse table with static methods that each take a
 * connection from DataConnection, run a single SQL statement and let the using block close it.
 * Every select composes its SQL from the name fields below, binds its values through AddParameter,
 * turns each row into an InjuryResponse with ToObject and hands the list to LoadObjects. Insert,
 * Update and Delete return true when at least one row was affected, and Insert writes the
 * server-assigned ID back onto its entity. Calls share no state beyond the fixed name strings.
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
    // Class: InjuryResponses (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // 
    // Generator Version: 2.5
    // Date of Generation: 8/24/2011 10:36:52 AM
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class InjuryResponses : DataAccessObject
	{        
        /// <summary>
        /// These names feed both the generated SQL and the column lookups in ToObject, so each must
        /// match the database column exactly.
        /// </summary>
        private static String 
                _tableName = "InjuryResponse",
				_ID = "ID",
				_Description = "Description",
				_IsActive = "IsActive";

        #region Select Methods

		/// <summary>
		/// Get a List of all the InjuryResponse records from the database.
		/// </summary>
		/// <returns>List&lt;InjuryResponse&gt;</returns>
		public static List<InjuryResponse> SelectAll()
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
			// Disposing the connection at the end of the using block closes it even if a row fails
			// to parse.
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					injuryresponses.Add(ToObject(reader));
				}
			}
			// No rows give an empty list rather than null.
			return LoadObjects(injuryresponses);
		}
	
		/// <summary>
		/// Returns a InjuryResponse from the database
		/// </summary>
		/// <returns>InjuryResponse</returns>
		public static InjuryResponse SelectById(int id) 
		{
			// If the query returns nothing this fresh entity is what the ID check below sees.
			InjuryResponse injuryresponse = new InjuryResponse();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// Later rows replace earlier ones, so with several matches only the last row read
				// survives.
				while (reader.Read()) 
				{
				 	injuryresponse = ToObject(reader);	
				}
			}
            // A missing row yields null as long as the fresh entity's ID is not positive; a stored
            // row with ID zero or below also yields null.
            if (injuryresponse.ID > 0)
            {
                return LoadObject(injuryresponse);
            }
            else
            {
                return null;
            }
		}

		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName, object value)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName, string operatorType, object value)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName1, string operatorType1, object value1, InjuryResponseFields fieldName2, string operatorType2, object value2)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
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
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		/// <summary>
		/// The caller's joinOperand text goes between the two conditions as it is, allowing AND or
		/// OR.
		/// </summary>
		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName1, string operatorType1, object value1, string joinOperand, InjuryResponseFields fieldName2, string operatorType2, object value2)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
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
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		/// <summary>
		/// The three conditions are not grouped, so AND is evaluated before OR: A AND B OR C means
		/// (A AND B) OR C.
		/// </summary>
		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName1, string operatorType1, object value1, string joinOperand1, InjuryResponseFields fieldName2, string operatorType2, object value2, string joinOperand2, InjuryResponseFields fieldName3, string operatorType3, object value3)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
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
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		/// <summary>
		/// ORDER BY gets sortField's name with no direction, so the sort is ascending.
		/// </summary>
		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName, object value, InjuryResponseFields sortField)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		public static List<InjuryResponse> SelectBy(InjuryResponseFields fieldName, string operatorType, object value, InjuryResponseFields sortField)
		{	
			List<InjuryResponse> injuryresponses = new List<InjuryResponse>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					injuryresponses.Add(ToObject(reader));
				}
			}
			return LoadObjects(injuryresponses);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a InjuryResponse record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="injuryresponse">InjuryResponse</param>
		/// <returns>bool</returns>
		public static bool Insert(ref InjuryResponse injuryresponse)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// Running INSERT and SET in one batch makes SCOPE_IDENTITY return the identity
				// this INSERT created; ID is not inserted because the server generates it.
				string sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _IsActive + ") VALUES (@Description, @IsActive) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "Description", injuryresponse.Description);
				AddParameter(comm, "IsActive", injuryresponse.IsActive);
				// An Int32 output parameter named ID receives the new identity and is looked up
				// again by name to read its Value later.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// The value is only present after ExecuteNonQuery completes, so it is copied to
				// the entity here, while still inside the using block.
				injuryresponse.ID = (int)idOutput.Value;
			}
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a InjuryResponse record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="injuryresponse">InjuryResponse</param>
		/// <returns>bool</returns>
		public static bool Update(InjuryResponse injuryresponse)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// The row is chosen by the entity's ID, which must already be set, for example by
				// SelectById or Insert; Description and IsActive are overwritten.
				string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _IsActive + "=@IsActive WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", injuryresponse.ID);
				AddParameter(comm, "Description", injuryresponse.Description);
				AddParameter(comm, "IsActive", injuryresponse.IsActive);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// No row with that ID means 0 rows updated and a false result, with no exception.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a InjuryResponse record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="injuryresponse">InjuryResponse</param>
		/// <returns>bool</returns>
		public static bool Delete(InjuryResponse injuryresponse)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", injuryresponse.ID);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// Only ID matters here; a second delete of the same entity finds no row and returns
			// false.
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
				string sql = "DELETE FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// Clearing a table that is already empty affects 0 rows and returns false even though
			// it succeeded.
			return result > 0;
		}

		#endregion
		
		#region Helper Methods

		/// <summary>
		/// Create a InjuryResponse object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>InjuryResponse</returns>
		private static InjuryResponse ToObject(IDataReader reader)
        {
			InjuryResponse injuryresponse = new InjuryResponse();
			// The ID text is parsed, so a DBNull value, whose text is empty, or any non-numeric
			// text makes int.Parse throw.
			injuryresponse.ID = int.Parse(reader[_ID].ToString());
			
			// When Description is null the property keeps whatever the entity's constructor set.
			if (reader[_Description] != DBNull.Value)
			{
				injuryresponse.Description = reader[_Description].ToString();
			}
			
			if (reader[_IsActive] != DBNull.Value)
			{
				// bool.Parse takes True or False in any letter case, which a Boolean's ToString
				// produces; text like 0 raises a FormatException.
				injuryresponse.IsActive = bool.Parse(reader[_IsActive].ToString());
			}
			
			return injuryresponse;
        }

		/// <summary>
		/// Takes a InjuryResponse and returns a business ready InjuryResponse with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="injuryresponse">InjuryResponse</param>
		/// <returns>InjuryResponse</returns>
		private static InjuryResponse LoadObject(InjuryResponse injuryresponse)
        {
			// The entity comes back unchanged; since every select calls this, anything placed here
			// reaches all of them.
			return injuryresponse;
        }

		/// <summary>
		/// Takes a Collection of InjuryResponse and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="injuryresponses">List&lt;InjuryResponse&gt;</param>
		/// <returns>List&lt;InjuryResponse&gt;</returns>
		private static List<InjuryResponse> LoadObjects(List<InjuryResponse> injuryresponses)
        {
            // The results are copied into a new list in their original order, so the select's own
            // list is never returned.
            List<InjuryResponse> returnList = new List<InjuryResponse>();
            foreach (InjuryResponse injuryresponse in injuryresponses)
            {
				returnList.Add(LoadObject(injuryresponse));
            }
            return returnList;
        }
        
		#endregion
	}
}
