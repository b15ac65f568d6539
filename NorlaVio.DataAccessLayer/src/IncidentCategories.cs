/*
 * Reads and writes rows of the IncidentCategory table as BusinessEntities.IncidentCategory
 * objects. Each public method opens its own connection from DataConnection, builds SQL text from
 * the static table and column names, and binds values through AddParameter. Query methods turn
 * each row into an entity with ToObject, then pass the results through LoadObjects or LoadObject
 * before returning them. Write methods return true when the database reports at least one affected
 * row. No state is shared between calls except the static name strings, so the methods can be
 * called in any order.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.ComponentModel;
using System.Runtime.Remoting;

namespace NorlaVio.DataAccessLayer
{
	public class IncidentCategories : DataAccessObject
	{
		#region vars
		
		/// <summary>
		/// Every SQL statement and every reader column lookup is built from these names, so
		/// renaming a column here changes both at once.
		/// </summary>
		private static string _tableName = "IncidentCategory";
		private static string _ID = "ID";
		private static string _Description = "Description";
		private static string _IsActive = "IsActive";
		
		#endregion
		
		#region methods
		/// <summary>
		/// Returns all rows in whatever order the database yields them. An empty table gives an
		/// empty list, not null.
		/// </summary>
		public static List<BusinessEntities.IncidentCategory> SelectAll()
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();
			
			// The using block disposes the connection only after the read loop ends, so every row
			// has been read into the list before the connection closes.
			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand command;

				command = DataAccessLayer.DataConnection.Command(connection, sql);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					// ToObject copies the current row into a new entity, so each list element is
					// an independent object.
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// Returns the row with the given ID, or null when no row passes the ID check below.
		/// </summary>
		public static BusinessEntities.IncidentCategory SelectById(int id)
		{
			BusinessEntities.IncidentCategory myObject = new BusinessEntities.IncidentCategory();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", 
									_tableName, _ID);
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "ID", id);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				// If more than one row carried this ID, each later row overwrites the earlier one,
				// and the last row read is kept.
				while (reader.Read())
				{
					myObject = ToObject(reader);
				}
			}

			// Only a positive ID counts as found. A stored row whose ID is 0 or negative is
			// therefore reported as null, just like a missing row.
			if (myObject.ID > 0)
			{
				return LoadObject(myObject);
			}
			else
			{
				return null;
			}
		}
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName, object value)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName, string operatorType, object value)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// Both conditions must hold, because this overload always joins them with AND.
		/// </summary>
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName1, string operatorType1, object value1,
																BusinessEntities.Constants.IncidentCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE "
								+ fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND "
								+ fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName1, string operatorType1, object value1,
																string joinOperand,
																BusinessEntities.Constants.IncidentCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE "
								+ fieldName1 + " " + CheckOperator(operatorType1) + " @value1  "
								+ joinOperand + " "
								+ fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// The three conditions are joined without parentheses, so SQL precedence applies. AND
		/// binds tighter than OR, so "OR" then "AND" means f1 OR (f2 AND f3).
		/// </summary>
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName1, string operatorType1, object value1, 
																string joinOperand1,
																BusinessEntities.Constants.IncidentCategoryFields fieldName2, string operatorType2, object value2,
																string joinOperand2,
																BusinessEntities.Constants.IncidentCategoryFields fieldName3, string operatorType3, object value3)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE "
								+ fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " 
									+ joinOperand1 + " "
								+ fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " 
									+ joinOperand2 + " "
								+ fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// Equality filter sorted by sortField. No direction is given, so SQL sorts ascending by
		/// default.
		/// </summary>
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName, object value
																, BusinessEntities.Constants.IncidentCategoryFields sortField)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE "
								+ fieldName + " = @value ORDER BY " + sortField;
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// Same as the previous overload, but the comparison comes from CheckOperator instead of a
		/// fixed "=".
		/// </summary>
		public static List<BusinessEntities.IncidentCategory> SelectBy(BusinessEntities.Constants.IncidentCategoryFields fieldName, string operatorType, object value
																, BusinessEntities.Constants.IncidentCategoryFields sortField)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE "
								+ fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
				IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		/// <summary>
		/// The ID column is left out of the INSERT so the database can generate it.
		/// SCOPE_IDENTITY() then returns the identity value created in this same statement batch,
		/// and that value is copied back onto the passed entity.
		/// </summary>
		public static bool Insert(ref BusinessEntities.IncidentCategory incidentcategory)
		{
			int result =  0;

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "INSERT INTO " + _tableName + " ("
								+ _Description + ", "
								+ _IsActive 
								+ ") VALUES (@Description, @IsActive) SET @ID = SCOPE_IDENTITY();";
				IDbCommand command;
				IDataParameter parameter;

				command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "Description", incidentcategory.Description);
				AddParameter(command, "IsActive", incidentcategory.IsActive);
				// The output parameter is declared Int32 with no input value, so the server fills
				// it when the statement runs.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// A reference to the parameter is kept so its Value can be read after
				// ExecuteNonQuery has filled it in.
				parameter = (IDataParameter)(command.Parameters["ID"]);

				connection.Open();
				// ExecuteNonQuery returns the number of affected rows, so a successful single-row
				// insert gives 1 and the method returns true.
				result = command.ExecuteNonQuery();

				incidentcategory.ID = (int)parameter.Value;
			}

			return (result > 0);
		}
		/// <summary>
		/// Matches the row by the entity's ID and overwrites Description and IsActive. If no row
		/// has that ID, 0 rows change and the method returns false.
		/// </summary>
		public static bool Update(BusinessEntities.IncidentCategory incidentcategory)
		{
			int result = 0;

			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " SET "
								+ _Description + "=@Description, "
								+ _IsActive + "=@IsActive"
								 + " WHERE " + _ID +"=@ID";
				IDbCommand command;

				command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "ID", incidentcategory.ID);
				AddParameter(command, "Description", incidentcategory.Description);
				AddParameter(command, "IsActive", incidentcategory.IsActive);

				connection.Open();
				result = command.ExecuteNonQuery();
				
			}

			return (result > 0);
		}
		/// <summary>
		/// Only the entity's ID is used. The other properties play no part in choosing which row is
		/// deleted.
		/// </summary>
		public static bool Delete(BusinessEntities.IncidentCategory incidentcategory)
		{
			int result = 0;
			
			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", 
								_tableName, _ID);
				IDbCommand command;

				command = DataAccessLayer.DataConnection.Command(connection, sql);
				AddParameter(command, "ID", incidentcategory.ID);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return (result > 0);
		}
		/// <summary>
		/// Removes every row. It returns false when the table was already empty, because 0 rows are
		/// affected even though the statement succeeded.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;
			
			using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
			{
				string sql = "DELETE FROM " + _tableName;
				IDbCommand command;

				command = DataAccessLayer.DataConnection.Command(connection, sql);

				connection.Open();
				result = command.ExecuteNonQuery();

			}

			return (result > 0);
		}

		/// <summary>
		/// ID is read unconditionally through its string form, while NULL Description or IsActive
		/// values are skipped. A skipped property keeps whatever value the IncidentCategory
		/// constructor gave it.
		/// </summary>
		private static BusinessEntities.IncidentCategory ToObject(IDataReader reader)
		{
			BusinessEntities.IncidentCategory myObject =  new BusinessEntities.IncidentCategory();

			myObject.ID = int.Parse(reader[_ID].ToString());
			if (reader[_Description] != DBNull.Value) { myObject.Description = reader[_Description].ToString(); }
			// bool.Parse accepts the "True" or "False" produced by a Boolean's ToString, so this
			// works when the reader hands the column back as a Boolean.
			if (reader[_IsActive] != DBNull.Value) { myObject.IsActive = bool.Parse(reader[_IsActive].ToString()); }

			return myObject;
		}
		/// <summary>
		/// Every single-entity result from SelectById passes through here. It returns the same
		/// instance unchanged.
		/// </summary>
		private static BusinessEntities.IncidentCategory LoadObject(BusinessEntities.IncidentCategory incidentcategory)
		{
			return incidentcategory;
		}
		/// <summary>
		/// Builds a new list in the same order, passing each element through LoadObject. An empty
		/// input gives an empty list.
		/// </summary>
		private static List<BusinessEntities.IncidentCategory> LoadObjects(List<BusinessEntities.IncidentCategory> incidentcategorys)
		{
			List<BusinessEntities.IncidentCategory> list = new List<BusinessEntities.IncidentCategory>();

			foreach (BusinessEntities.IncidentCategory incidentcategory in incidentcategorys)
			{
				list.Add(LoadObject(incidentcategory));
			}

			return list;
		}

		#endregion
		
		#region constructor
		
		#endregion
	}
}
