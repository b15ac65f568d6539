/*
 * Reads and writes rows of the CustomerSiteConditions table, which holds an ID and a Description,
 * as CustomerSiteCondition objects. Each public method opens its own connection inside a using
 * block, builds the SQL text from the static table and column names plus enum member names, and
 * binds the values as parameters. Select methods map each row through ToObject and pass the
 * results through LoadObject or LoadObjects. Insert, Update, Delete and DeleteAll return true only
 * when ExecuteNonQuery reports at least one affected row. No state is shared between calls except
 * these fixed name strings.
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
    // Class: CustomerSiteConditions (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class CustomerSiteConditions : DataAccessObject
	{        
        /// <summary>
        /// These names go into the SQL text and are also read back by ToObject, so each one must
        /// match its database column exactly.
        /// </summary>
        private static String 
                _tableName = "CustomerSiteConditions",
				_ID = "ID",
				_Description = "Description";

        #region Select Methods

		/// <summary>
		/// Get a List of all the CustomerSiteCondition records from the database.
		/// </summary>
		/// <returns>List&lt;CustomerSiteCondition&gt;</returns>
		public static List<CustomerSiteCondition> SelectAll()
		{	
			// The list starts empty, so a table with no rows gives an empty list rather than null.
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				// Rows are mapped while the loop runs inside the using block, because the reader
				// needs the connection to stay open.
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			// The caller gets a new list, but it holds the same instances that ToObject created.
			return LoadObjects(customersiteconditions);
		}
	
		/// <summary>
		/// Returns a CustomerSiteCondition from the database
		/// </summary>
		/// <returns>CustomerSiteCondition</returns>
		public static CustomerSiteCondition SelectById(int id) 
		{
			// The check at the end treats an ID of 0 or less as not found, so it relies on a new
			// CustomerSiteCondition carrying such an ID until a row overwrites it.
			CustomerSiteCondition customersitecondition = new CustomerSiteCondition();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
				 	// If several rows matched, the last one read would win; with ID as the key, at
				 	// most one row is expected.
				 	customersitecondition = ToObject(reader);	
				}
			}
            // For example, SelectById(7) with no row 7 leaves the fresh object unchanged, and the
            // method returns null. A row stored with an ID of 0 or below can never be fetched this
            // way.
            if (customersitecondition.ID > 0)
            {
                return LoadObject(customersitecondition);
            }
            else
            {
                return null;
            }
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName, object value)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The column name comes from the enum's ToString, so each
				// CustomerSiteConditionFields member name must match a column name. Only the value
				// is sent as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				// This name carries the "@" prefix, while the fixed-column methods pass names such
				// as "ID" without it. Both forms go to the same AddParameter.
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName, string operatorType, object value)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Whatever CheckOperator returns for operatorType is pasted into the SQL as text;
				// only the value is parameterised.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName1, string operatorType1, object value1, CustomerSiteConditionFields fieldName2, string operatorType2, object value2)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The two conditions are always joined with AND. For operators returned as "LIKE"
				// and ">", the clause reads "WHERE Description LIKE @value1 AND ID > @value2".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName1, string operatorType1, object value1, string joinOperand, CustomerSiteConditionFields fieldName2, string operatorType2, object value2)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is inserted as given, typically AND or OR. The extra spaces around
				// it do not change how the SQL is parsed.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName1, string operatorType1, object value1, string joinOperand1, CustomerSiteConditionFields fieldName2, string operatorType2, object value2, string joinOperand2, CustomerSiteConditionFields fieldName3, string operatorType3, object value3)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No parentheses are added, so SQL precedence decides the grouping. With "a OR b
				// AND c", AND binds first and the result is a OR (b AND c), not (a OR b) AND c.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				// The names @value1, @value2 and @value3 must match the placeholders in the text
				// above, one parameter each.
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName, object value, CustomerSiteConditionFields sortField)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The sort column also comes from an enum name. With no ASC or DESC given, SQL
				// sorts ascending.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		public static List<CustomerSiteCondition> SelectBy(CustomerSiteConditionFields fieldName, string operatorType, object value, CustomerSiteConditionFields sortField)
		{	
			List<CustomerSiteCondition> customersiteconditions = new List<CustomerSiteCondition>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This combines the operator form with ORDER BY; the operator text and sort column
				// are both pasted into the SQL.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customersiteconditions.Add(ToObject(reader));
				}
			}
			return LoadObjects(customersiteconditions);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a CustomerSiteCondition record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customersitecondition">CustomerSiteCondition</param>
		/// <returns>bool</returns>
		public static bool Insert(ref CustomerSiteCondition customersitecondition)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// The INSERT and the SET run as one batch. SCOPE_IDENTITY returns the identity
				// created in this scope, so an ID generated by a trigger in another scope is not
				// picked up.
				string sql = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "Description", customersitecondition.Description);
				// This output parameter has no input value; the SET statement after the INSERT
				// fills it.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				// The parameter is kept in a local variable so its Value can still be read after
				// ExecuteNonQuery has run.
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// The cast needs a non-null Int32. If no identity was produced, the value would be
				// DBNull and the cast would throw. Because of ref, the new ID is also visible to
				// the caller.
				customersitecondition.ID = (int)idOutput.Value;
			}
			// ExecuteNonQuery counts affected rows, so one successful insert gives 1 and this
			// returns true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a CustomerSiteCondition record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customersitecondition">CustomerSiteCondition</param>
		/// <returns>bool</returns>
		public static bool Update(CustomerSiteCondition customersitecondition)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// Description is always overwritten, even with null from the object. If no row has
				// the given ID, nothing changes and the method returns false.
				string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", customersitecondition.ID);
				AddParameter(comm, "Description", customersitecondition.Description);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}
	
		/// <summary>
		/// Delete a CustomerSiteCondition record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customersitecondition">CustomerSiteCondition</param>
		/// <returns>bool</returns>
		public static bool Delete(CustomerSiteCondition customersitecondition)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				// Only the ID of the passed object picks the row; its Description is ignored.
				AddParameter(comm, "ID", customersitecondition.ID);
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
				// There is no WHERE clause, so every row is removed. An already empty table gives
				// a count of 0, and the method returns false.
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
		/// Create a CustomerSiteCondition object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>CustomerSiteCondition</returns>
		private static CustomerSiteCondition ToObject(IDataReader reader)
        {
			CustomerSiteCondition customersitecondition = new CustomerSiteCondition();
			// The value goes through ToString and int.Parse rather than a typed getter, so any
			// column type whose text is a plain integer is accepted. A null ID would make the
			// parse throw.
			customersitecondition.ID = int.Parse(reader[_ID].ToString());
			
			// A null Description leaves the object's default in place instead of writing a string.
			if (reader[_Description] != DBNull.Value)
			{
				customersitecondition.Description = reader[_Description].ToString();
			}
			
			return customersitecondition;
        }

		/// <summary>
		/// Takes a CustomerSiteCondition and returns a business ready CustomerSiteCondition with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="customersitecondition">CustomerSiteCondition</param>
		/// <returns>CustomerSiteCondition</returns>
		private static CustomerSiteCondition LoadObject(CustomerSiteCondition customersitecondition)
        {
			// The same instance is returned; no copy is made.
			return customersitecondition;
        }

		/// <summary>
		/// Takes a Collection of CustomerSiteCondition and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="customersiteconditions">List&lt;CustomerSiteCondition&gt;</param>
		/// <returns>List&lt;CustomerSiteCondition&gt;</returns>
		private static List<CustomerSiteCondition> LoadObjects(List<CustomerSiteCondition> customersiteconditions)
        {
            // A separate list is built, so changing the returned list does not affect the list
            // passed in, though both hold the same objects.
            List<CustomerSiteCondition> returnList = new List<CustomerSiteCondition>();
            foreach (CustomerSiteCondition customersitecondition in customersiteconditions)
            {
				returnList.Add(LoadObject(customersitecondition));
            }
            return returnList;
        }
        
		#endregion
	}
}
