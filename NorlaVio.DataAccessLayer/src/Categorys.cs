using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Static data-access methods for the Categorys table. Each call opens its own connection and
	/// closes it before returning, so no connection state is kept between calls.
	/// </summary>
	public class Categorys : DataAccessObject
	{
		
		#region Private variables

		/// <summary>
		/// Table and column names are spliced straight into the SQL text, so they must match the
		/// database schema exactly.
		/// </summary>
		private static string _tableName = "Categorys";
		private static string _ID = "ID";
		private static string _Description = "Description";
		
		#endregion

		#region Public Methods

		/// <summary>
		/// To Get All Categorys
		/// </summary>
		/// <returns>List<Category></returns>
		public static List<Category> SelectAll()
		{
            List<Category> categorys = new List<Category>();
			// This is the only method here that passes the default connection string explicitly;
			// the other methods use the parameterless overload.
			using (IDbConnection conn = DataConnection.Connection(DataConnection.DefaultConnectionString))	
			{
				string query = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(conn, query);
				
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					categorys.Add(Categorys.ToObject(reader));
				}
			}
		    // Returns an empty list, not null, when the table has no rows.
		    return Categorys.LoadObjects(categorys);
		}
		
		/// <summary>
		/// To Get Specific Category By Id
		/// </summary>
		/// <param name="int ID"></param>
		/// <returns>Category</returns>
		public static Category SelectById(int id)
        { 
			// The ID of a new Category is never set here, so it stays at its default; the check
			// below relies on that to tell whether a row was read.
			Category category = new Category();
			using (IDbConnection conn = DataConnection.Connection())	
			{
				string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "ID", id);
				conn.Open();	
				IDataReader reader = command.ExecuteReader();
				// If several rows matched, the last one read would win; with ID as the key, at
				// most one row is expected.
				while (reader.Read())
				{
					category = Categorys.ToObject(reader);
				}
			}
			
            // Returns null when no row was found. This relies on stored IDs always being greater
            // than zero, so a real row with ID 0 or below would also come back as null.
            if (category.ID > 0)
            {
                return LoadObject(category);
            }
            else
            {
                return null;
            }
		}
		
		/// <summary>
		/// To Get Specific Category By Field Name and Field Value
		/// </summary>
		/// <param name="CategoryFields fieldName"></param>
		/// <param name="object value"></param>
		/// <returns>List<Category></returns>
		public static List<Category> SelectBy(Constants.CategoryFields fieldName, object value)
		{
            List<Category> categorys = new List<Category>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The enum member name is used as the column name, so each CategoryFields member
				// must be spelled exactly like a column in the table.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					categorys.Add(Categorys.ToObject(reader));
				}
			}
            return Categorys.LoadObjects(categorys);
		}
        
        
        /// <summary>
		/// To Get Specific Category By Field Name, Operator Type and Field Value
		/// </summary>
		/// <param name="CategoryFields fieldName"></param>
		/// <param name="string OperatorType"></param>
		/// <param name="object value"></param>
		/// <returns>List<Category></returns>
		public static List<Category> SelectBy(Constants.CategoryFields fieldName, string operatorType, object value)
		{
            List<Category> categorys = new List<Category>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The operator text must be one of the supported comparison operators, for example
				// "=", "<>" or "LIKE". Only the value is passed as a parameter.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					categorys.Add(Categorys.ToObject(reader));
				}
			}
            return Categorys.LoadObjects(categorys);
		}




		/// <summary>
		/// To Get Specific Category By Field Name and Field Value and ORDERBY
		/// </summary>
		/// <param name="CategoryFields fieldName"></param>
		/// <param name="object value"></param>
		/// <param name="String SortField"></param>
		/// <returns>List<Category></returns>
		public static List<Category> SelectBy(Constants.CategoryFields fieldName, object value, Constants.CategoryFields sortField)
		{
            List<Category> categorys = new List<Category>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The sort column is also taken from the enum name, and rows come back in
				// ascending order, which is the SQL default.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					categorys.Add(Categorys.ToObject(reader));
				}
			}
            return Categorys.LoadObjects(categorys);
		}
        
        /// <summary>
		/// To Get Specific Category By Field Name, Operator Type and Field Value and ORDERBY
		/// </summary>
		/// <param name="CategoryFields fieldName"></param>
		/// <param name="string OperatorType"></param>
		/// <param name="object value"></param>
		/// <param name="String SortField"></param>
		/// <returns>List<Category></returns>
		public static List<Category> SelectBy(Constants.CategoryFields fieldName, string operatorType, object value, Constants.CategoryFields sortField)
		{
            List<Category> categorys = new List<Category>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This combines the operator form and the sort form above, with the same rules for
				// the column names and the operator text.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					categorys.Add(Categorys.ToObject(reader));
				}
			}
            return Categorys.LoadObjects(categorys);
		}









		/// <summary>
		/// To Insert Category
		/// </summary>
		/// <param name="ref Category Category"></param>
		/// <returns>bool</returns>
		public static bool Insert(ref Category category)
		{
			int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
                // SCOPE_IDENTITY() returns the identity value created in this scope by the INSERT,
                // so the new key is fetched in the same round trip.
                string query = "INSERT INTO " + _tableName + " (" + _Description + ") " +  
							   "VALUES (@Description) SET @ID = SCOPE_IDENTITY();";		

				IDbCommand command = DataConnection.Command(conn, query);

				AddParameter(command, "Description", category.Description);

				
				// This output parameter is declared as Int32 so the key comes back in the type the
				// cast below expects.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter id = (IDataParameter)command.Parameters["ID"];

				conn.Open();
				result = command.ExecuteNonQuery();
                // An output parameter value can only be read after the command has run. If no
                // identity value came back, the value would be DBNull and this cast would throw.
                category.ID = (int)id.Value;			
			}
			// The result is the number of rows the INSERT affected, so true means one row was
			// added.
			return result > 0;
		}
		
		/// <summary>
		/// To Update Category By Id
		/// </summary>
		/// <param name="Category Category"></param>
		/// <returns>bool</returns>
		public static bool Update(Category category)
        {
			int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
				string query = "UPDATE " + _tableName + " SET " +
							_Description + "=@Description " +
								"WHERE " + _ID + "=@ID";			
				
				IDbCommand command = DataConnection.Command(conn, query);

				AddParameter(command, "ID", category.ID);
				AddParameter(command, "Description", category.Description);

				conn.Open();
				result = command.ExecuteNonQuery();
			}
			// Returns false when no row has the given ID, so nothing was changed.
			return result > 0;
		}
		
		/// <summary>
		/// To Delete Category By Id
		/// </summary>
		/// <param name="Category Category"></param>
		/// <returns>bool</returns>
		public static bool Delete(Category category)
        {
        	int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
				string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "ID", category.ID);
				
				conn.Open();
				result = command.ExecuteNonQuery();
			}
            // Returns false when no row with that ID existed.
            return result > 0;
		}
		
		#endregion

		#region Protected Methods

		/// <summary>
		/// Returns the comparison operator if it is one of the supported ones
		/// </summary>
		/// <param name="string operatorType"></param>
		/// <returns>string</returns>
		private static string CheckOperator(string operatorType)
		{
			string op = operatorType == null ? string.Empty : operatorType.Trim().ToUpperInvariant();
			string[] allowed = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
			if (!allowed.Contains(op))
			{
				throw new ArgumentException("Unsupported operator.", "operatorType");
			}
			return op;
		}
		
		/// <summary>
		/// Get object Categorys from data reader
		/// </summary>
		/// <param name="IDataReader reader"></param>
		/// <returns>Category</returns>
        private static Category ToObject(IDataReader reader) 
        {
        	Category category = new Category();
			
						// ID is read through its string form, so the column must never be NULL; an
						// empty value would make int.Parse throw a FormatException.
						category.ID = int.Parse(reader[_ID].ToString());
            // A NULL Description is skipped, which leaves the entity's default value in place.
            if (reader[_Description] != DBNull.Value)
            {
					category.Description = reader[_Description].ToString();
            }
			
			   
			return category;
        }
        
        /// <summary>
		/// Load object Categorys
		/// </summary>
		/// <param name="Category category"></param>
		/// <returns>Category</returns>
        private static Category LoadObject(Category category)
        {
			// This returns the same instance it was given, with no copy made.
			return category;
        }
        
        /// <summary>
		/// Load generic collection of objects Categorys
		/// </summary>
		/// <param name="List<Category> categorys"></param>
		/// <returns>List<Category></returns>
        private static List<Category> LoadObjects(List<Category> categorys)
        {
			// The new list holds the same Category references as the input list.
			List<Category> entities = new List<Category>();
			foreach (Category category in categorys)
            {
				entities.Add(LoadObject(category));
			}
			return entities;
        }
        
        #endregion

	}
}
