/*
 * Reads and writes rows of the ProductCategorys table in SQL Server and maps each row to a
 * ProductCategory entity. Every public method opens its own connection in a using block, builds
 * SQL from the column-name fields, binds values as parameters and closes the connection before
 * returning. Every read path passes each row through ToObject and then through LoadObject or
 * LoadObjects before the caller gets it. The picture column is turned into bytes on the way in and
 * back into an image on the way out by imageToByteArray and byteArrayToImage from the base class.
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
    // Class: ProductCategorys (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class ProductCategorys : DataAccessObject
	{        
        /// <summary>
        /// These strings are used both in the SQL text and as the reader's column keys in ToObject,
        /// so each must match its column name exactly, or both the queries and the mapping fail.
        /// </summary>
        private static String 
                _tableName = "ProductCategorys",
				_ID = "ID",
				_ParentID = "ParentID",
				_WebID = "WebID",
				_Description = "Description",
				_Name = "Name",
				_Display = "Display",
				_DisplayWeb = "DisplayWeb",
				_CategoryPic = "CategoryPic";

        #region Select Methods

		/// <summary>
		/// Get a List of all the ProductCategory records from the database.
		/// </summary>
		/// <returns>List&lt;ProductCategory&gt;</returns>
		public static List<ProductCategory> SelectAll()
		{	
			// An empty table yields an empty list, never null.
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				// The reader is drained before the using block ends, because disposing the
				// connection closes it and later reads would fail.
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}
	
		/// <summary>
		/// Returns a ProductCategory from the database
		/// </summary>
		/// <returns>ProductCategory</returns>
		public static ProductCategory SelectById(int id) 
		{
			// Starts as a blank entity, so that when no row is read the ID test below decides the
			// result from this object's default ID.
			ProductCategory productcategory = new ProductCategory();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// ID is the key, so at most one row is expected; if several came back, the last
				// one read would win.
				while (reader.Read()) 
				{
				 	productcategory = ToObject(reader);	
				}
			}
            // A loaded row is returned only when its ID is positive; a row with ID zero or below
            // is reported as not found, the same as no row.
            if (productcategory.ID > 0)
            {
                return LoadObject(productcategory);
            }
            else
            {
                return null;
            }
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName, object value)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The column name comes from the enum member's text, so each member of
				// ProductCategoryFields must be spelled exactly like a column; only the value is
				// bound as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName, string operatorType, object value)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// operatorType is passed through CheckOperator and then written into the SQL text
				// between the column and the parameter, for example "Name LIKE @value".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName1, string operatorType1, object value1, ProductCategoryFields fieldName2, string operatorType2, object value2)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Both conditions are always joined with AND, so a row must meet both to be
				// returned.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, ProductCategoryFields fieldName2, string operatorType2, object value2)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand goes into the SQL text as given, so it must be a SQL keyword such as
				// AND or OR.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, ProductCategoryFields fieldName2, string operatorType2, object value2, string joinOperand2, ProductCategoryFields fieldName3, string operatorType3, object value3)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// With two join words, SQL gives AND higher precedence than OR: joinOperand1 =
				// "OR" and joinOperand2 = "AND" gives A OR (B AND C), not (A OR B) AND C.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName, object value, ProductCategoryFields sortField)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// ORDER BY with no direction sorts ascending.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		public static List<ProductCategory> SelectBy(ProductCategoryFields fieldName, string operatorType, object value, ProductCategoryFields sortField)
		{	
			List<ProductCategory> productcategorys = new List<ProductCategory>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Same filter as the three-argument overload, with rows ordered ascending by
				// sortField.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					productcategorys.Add(ToObject(reader));
				}
			}
			return LoadObjects(productcategorys);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a ProductCategory record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="productcategory">ProductCategory</param>
		/// <returns>bool</returns>
		public static bool Insert(ref ProductCategory productcategory)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// SCOPE_IDENTITY in the same batch gives the identity made by this insert, not one
				// made by a trigger or another session. ID is not in the column list because the
				// database assigns it.
				string sql = "INSERT INTO " + _tableName + " (" + _ParentID + ", " + _WebID + ", " + _Description + ", " + _Name + ", " + _Display + ", " + _DisplayWeb + ", " + _CategoryPic + ") VALUES (@ParentID, @WebID, @Description, @Name, @Display, @DisplayWeb, @CategoryPic) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ParentID", productcategory.ParentID);
				AddParameter(comm, "WebID", productcategory.WebID);
				AddParameter(comm, "Description", productcategory.Description);
				AddParameter(comm, "Name", productcategory.Name);
				AddParameter(comm, "Display", productcategory.Display);
				AddParameter(comm, "DisplayWeb", productcategory.DisplayWeb);
				// The picture is the only parameter given an explicit DbType, because it is sent
				// as bytes rather than as the property's own type.
				AddParameter(comm, "CategoryPic", imageToByteArray(productcategory.CategoryPic), DbType.Binary);
				// The output parameter has no value until ExecuteNonQuery has run, which is why
				// its value is read only after that call.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				// A reference to the output parameter is kept so its value can be read once the
				// command has run.
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// The cast needs the output value to be an Int32; if the insert throws, this line
				// is not reached and the entity keeps its old ID.
				productcategory.ID = (int)idOutput.Value;
			}
			// ExecuteNonQuery returns the number of rows affected, so one inserted row gives true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a ProductCategory record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="productcategory">ProductCategory</param>
		/// <returns>bool</returns>
		public static bool Update(ProductCategory productcategory)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// All seven data columns are overwritten, so the entity must carry every current
				// value; a partly filled entity would blank out the others. ID only selects the
				// row.
				string sql = "UPDATE " + _tableName + " SET " + _ParentID + "=@ParentID, " + _WebID + "=@WebID, " + _Description + "=@Description, " + _Name + "=@Name, " + _Display + "=@Display, " + _DisplayWeb + "=@DisplayWeb, " + _CategoryPic + "=@CategoryPic WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", productcategory.ID);
				AddParameter(comm, "ParentID", productcategory.ParentID);
				AddParameter(comm, "WebID", productcategory.WebID);
				AddParameter(comm, "Description", productcategory.Description);
				AddParameter(comm, "Name", productcategory.Name);
				AddParameter(comm, "Display", productcategory.Display);
				AddParameter(comm, "DisplayWeb", productcategory.DisplayWeb);
				AddParameter(comm, "CategoryPic", imageToByteArray(productcategory.CategoryPic), DbType.Binary);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// Returns false when no row has the entity's ID.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a ProductCategory record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="productcategory">ProductCategory</param>
		/// <returns>bool</returns>
		public static bool Delete(ProductCategory productcategory)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the ID is used to find the row; the entity's other fields are ignored.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", productcategory.ID);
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
				string sql = "DELETE FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// An already empty table affects zero rows, so this returns false even though nothing
			// failed.
			return result > 0;
		}

		#endregion
		
		#region Helper Methods

		/// <summary>
		/// Create a ProductCategory object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>ProductCategory</returns>
		private static ProductCategory ToObject(IDataReader reader)
        {
			// Columns that are NULL leave their property at the entity's default value.
			ProductCategory productcategory = new ProductCategory();
			// ID is read through its text form, so a NULL or non-numeric ID throws here instead of
			// being skipped.
			productcategory.ID = int.Parse(reader[_ID].ToString());
			
			if (reader[_ParentID] != DBNull.Value)
			{
				productcategory.ParentID = int.Parse(reader[_ParentID].ToString());
			}
			
			if (reader[_WebID] != DBNull.Value)
			{
				productcategory.WebID = int.Parse(reader[_WebID].ToString());
			}
			
			if (reader[_Description] != DBNull.Value)
			{
				productcategory.Description = reader[_Description].ToString();
			}
			
			if (reader[_Name] != DBNull.Value)
			{
				productcategory.Name = reader[_Name].ToString();
			}
			
			if (reader[_Display] != DBNull.Value)
			{
				// bool.Parse accepts the text "True" or "False", which is what a boxed Boolean
				// from a bit column gives: a value of 1 reads as true, via "True".
				productcategory.Display = bool.Parse(reader[_Display].ToString());
			}
			
			if (reader[_DisplayWeb] != DBNull.Value)
			{
				productcategory.DisplayWeb = bool.Parse(reader[_DisplayWeb].ToString());
			}
			
			if (reader[_CategoryPic] != DBNull.Value)
			{
				// The cast needs the column to come back as a byte array, so it must be a binary
				// column.
				productcategory.CategoryPic = byteArrayToImage((byte[])reader[_CategoryPic]);
			}
			
			return productcategory;
        }

		/// <summary>
		/// Takes a ProductCategory and returns a business ready ProductCategory with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="productcategory">ProductCategory</param>
		/// <returns>ProductCategory</returns>
		private static ProductCategory LoadObject(ProductCategory productcategory)
        {
			// Hands back the same instance unchanged; it is the single place where per-object
			// loading steps would go, and every read path goes through it.
			return productcategory;
        }

		/// <summary>
		/// Takes a Collection of ProductCategory and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="productcategorys">List&lt;ProductCategory&gt;</param>
		/// <returns>List&lt;ProductCategory&gt;</returns>
		private static List<ProductCategory> LoadObjects(List<ProductCategory> productcategorys)
        {
            // Builds a new list, but its items are the same objects as in the input list, so
            // changes to one show in the other.
            List<ProductCategory> returnList = new List<ProductCategory>();
            foreach (ProductCategory productcategory in productcategorys)
            {
				returnList.Add(LoadObject(productcategory));
            }
            return returnList;
        }
        
		#endregion
	}
}
