/*
 * Reads and writes rows of the CustomerTypes table, mapping each row to a CustomerType entity with
 * an ID and an optional Description. Every public method gets its own connection from
 * DataConnection inside a using block and builds SQL text from the table and column strings. It
 * binds values as parameters through AddParameter and runs the command before the block disposes
 * the connection. Select methods turn each reader row into an entity with ToObject, then pass the
 * results through LoadObject or LoadObjects before returning them. Insert writes the
 * database-generated ID back into the caller's entity through its ref argument.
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
    // Class: CustomerTypes (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class CustomerTypes : DataAccessObject
	{        
        /// <summary>
        /// These strings appear both in SQL text and as reader keys in ToObject, so each must match
        /// its real column name exactly. Renaming one changes the queries and the row mapping at
        /// once.
        /// </summary>
        private static String 
                _tableName = "CustomerTypes",
				_ID = "ID",
				_Description = "Description";

        #region Select Methods

		/// <summary>
		/// Get a List of all the CustomerType records from the database.
		/// </summary>
		/// <returns>List&lt;CustomerType&gt;</returns>
		public static List<CustomerType> SelectAll()
		{	
			// The list starts empty, so a table with no rows yields an empty list, not null.
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					// Each row read becomes a separate new entity.
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}
	
		/// <summary>
		/// Returns a CustomerType from the database
		/// </summary>
		/// <returns>CustomerType</returns>
		public static CustomerType SelectById(int id) 
		{
			// This placeholder only stands in for "nothing found". If no row matches, its ID stays
			// at whatever a new CustomerType holds, and the check below turns that into null.
			CustomerType customertype = new CustomerType();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// If more than one row matched, each one overwrites the previous entity, so the
				// last row read is the one returned.
				while (reader.Read()) 
				{
				 	customertype = ToObject(reader);	
				}
			}
            // An ID of zero or below is treated as not found. A match is returned only when it
            // carries a positive ID, so callers must handle null.
            if (customertype.ID > 0)
            {
                return LoadObject(customertype);
            }
            else
            {
                return null;
            }
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName, object value)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The column name comes from the enum member's name via ToString, so each
				// CustomerTypeFields member must be spelled exactly like its column. Only the
				// value is sent as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName, string operatorType, object value)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The operator passes through CheckOperator and is placed between the column and
				// the parameter. For example, Description with "LIKE" gives "Description LIKE
				// @value".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName1, string operatorType1, object value1, CustomerTypeFields fieldName2, string operatorType2, object value2)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The two conditions are always joined with AND. The next overload lets the caller
				// choose the connector.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName1, string operatorType1, object value1, string joinOperand, CustomerTypeFields fieldName2, string operatorType2, object value2)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is placed into the text unchanged between the two conditions. For
				// example, "OR" gives "field1 op @value1 OR field2 op @value2".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, CustomerTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, CustomerTypeFields fieldName3, string operatorType3, object value3)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No parentheses are added, so SQL precedence applies. With joinOperand1 "OR" and
				// joinOperand2 "AND", the filter is evaluated as condition1 OR (condition2 AND
				// condition3).
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName, object value, CustomerTypeFields sortField)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Rows are sorted by the sortField column in ascending order, which is SQL's
				// default when no direction is given.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		public static List<CustomerType> SelectBy(CustomerTypeFields fieldName, string operatorType, object value, CustomerTypeFields sortField)
		{	
			List<CustomerType> customertypes = new List<CustomerType>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This matches the sorted overload above, except that the caller supplies the
				// comparison operator.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					customertypes.Add(ToObject(reader));
				}
			}
			return LoadObjects(customertypes);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a CustomerType record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customertype">CustomerType</param>
		/// <returns>bool</returns>
		public static bool Insert(ref CustomerType customertype)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// SCOPE_IDENTITY gives the identity value generated in this command's scope. The
				// SET that follows the INSERT copies it into the @ID output parameter. Only
				// Description is inserted, so the database must generate the ID.
				string sql = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "Description", customertype.Description);
				// The ID parameter is declared as an Int32 output with no input value. Its handle
				// is kept so the generated value can be read after the command runs.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// This read happens while the connection is still open. The cast relies on the
				// Int32 output type. The new ID reaches the caller because the entity was passed
				// by ref.
				customertype.ID = (int)idOutput.Value;
			}
			// The result is true when the INSERT reported at least one affected row.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a CustomerType record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customertype">CustomerType</param>
		/// <returns>bool</returns>
		public static bool Update(CustomerType customertype)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// Only Description is overwritten, and the row is matched by ID alone. An entity
				// whose ID has no row updates nothing, and the method returns false.
				string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", customertype.ID);
				AddParameter(comm, "Description", customertype.Description);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}
	
		/// <summary>
		/// Delete a CustomerType record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="customertype">CustomerType</param>
		/// <returns>bool</returns>
		public static bool Delete(CustomerType customertype)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the entity's ID decides which row is removed; its other fields are ignored.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", customertype.ID);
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
				// With no WHERE clause, every row is removed. The result is false both when
				// nothing was deleted and when the table was already empty.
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
		/// Create a CustomerType object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>CustomerType</returns>
		private static CustomerType ToObject(IDataReader reader)
        {
			CustomerType customertype = new CustomerType();
			// ID is read without a DBNull check, so every row must carry one. The value goes
			// through its text form and int.Parse, so it must be a whole number in Int32 range;
			// for example, "7" becomes 7.
			customertype.ID = int.Parse(reader[_ID].ToString());
			
			// A NULL Description is skipped, which leaves the entity's own default in place rather
			// than an empty string.
			if (reader[_Description] != DBNull.Value)
			{
				customertype.Description = reader[_Description].ToString();
			}
			
			return customertype;
        }

		/// <summary>
		/// Takes a CustomerType and returns a business ready CustomerType with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="customertype">CustomerType</param>
		/// <returns>CustomerType</returns>
		private static CustomerType LoadObject(CustomerType customertype)
        {
			// No child objects are loaded, so the result is the very instance passed in.
			return customertype;
        }

		/// <summary>
		/// Takes a Collection of CustomerType and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="customertypes">List&lt;CustomerType&gt;</param>
		/// <returns>List&lt;CustomerType&gt;</returns>
		private static List<CustomerType> LoadObjects(List<CustomerType> customertypes)
        {
            // A new list is built rather than the input being changed. Each element is the same
            // instance ToObject produced, because LoadObject returns its argument unchanged.
            List<CustomerType> returnList = new List<CustomerType>();
            foreach (CustomerType customertype in customertypes)
            {
				returnList.Add(LoadObject(customertype));
            }
            return returnList;
        }
        
		#endregion
	}
}
