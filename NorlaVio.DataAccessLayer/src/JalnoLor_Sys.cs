using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Class that represents the data access methods related to the JalnoLor_Sy entity
	/// </summary>
	public class JalnoLor_Sys : DataAccessObject
	{
		#region Constant Strings
		/// <summary>
		/// These strings must match the table and column names exactly, since they are joined into
		/// the SQL and used as reader keys.
		/// </summary>
		private static string _tableName = "JalnoLor_Sys";
		private static string _ID = "ID";
		private static string _AIFormPath = "AIFormPath";
		private static string _AIDataPath = "AIDataPath";
		private static string _AIFormName = "AIFormName";
		private static string _DefaultFieldEmail = "DefaultFieldEmail";
		private static string _DefaultHQEmail = "DefaultHQEmail";
		private static string _IncludeJobHistory = "IncludeJobHistory";
		private static string _StockLookup1 = "StockLookup1";
		private static string _StockLookup2 = "StockLookup2";
		private static string _StockLookup3 = "StockLookup3";
		private static string _StockLookup4 = "StockLookup4";
		#endregion
		
		#region SelectAll
		/// <summary>
		/// Selects all records from the JalnoLor_Sys table.
		/// </summary>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectAll()
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			// The using block closes the connection even if the query or parsing throws.
			using (IDbConnection connection = DataConnection.Connection())
			{
				// There is no ORDER BY, so the order of the returned records is whatever the
				// database produces.
				String sql = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sql);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}

			// With no rows, an empty list is returned rather than null.
			return LoadObjects(jalnolor_sys);
		}
		#endregion
		
		#region SelectById
		/// <summary>
		/// Loads a JalnoLor_Sy object from the JalnoLor_Sys table using its id to find it.
		/// </summary>
		/// <param name="id">They ID of the JalnoLor_Sy.</param>
		/// <returns>A JalnoLor_Sy object if it is successful, null if the business entity does not exist in the database.</returns>
		public static JalnoLor_Sy SelectById(Int32 id)		
		{
			// The object starts out empty so the ID check below can tell whether any row was read.
			JalnoLor_Sy jalnolor_sy = new JalnoLor_Sy();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", id);
				
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sy = ToObject(reader);
				}
			}

			// When no row matches, the object stays as constructed, so a positive ID is what
			// separates a found row from "not found" and null is returned otherwise. This relies
			// on stored IDs being above zero. If several rows share the ID, the last one read is
			// the one returned.
			if (jalnolor_sy.ID > 0)
				return LoadObject(jalnolor_sy);
			else
				return null;
		}
		#endregion

		#region SelectBy
		/// <summary>
		/// Selects records within the JalnoLor_Sys table based on the value specified of the field type.
		/// </summary>
		/// <param name="value">A value to search the JalnoLor_Sys table for.</param>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName, Object value)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The column name comes from the enum member's name, so each
				// Constants.JalnoLor_SyFields member must be spelled exactly as its column.
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		/// <summary>
		/// Selects records within the JalnoLor_Sys table based on the value specified of the field type.
		/// </summary>
		/// <param name="fieldName">The field type.</param>
		/// <param name="value">A value to search the JalnoLor_Sys table for.</param>
		/// <param name="operatorType">Must be a type of operator, such as =, >, !=, <=, etc.</param>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName, String operatorType, Object value)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// operatorType is written into the statement as given, with a space on each side,
				// so a value like ">=" yields "WHERE Field >= @value".
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		/// <summary>
		/// Selects all the JalnoLor_Sy records that follow the criteria set
		/// </summary>
		/// <param name="fieldName1">The first field in the criteria</param>
		/// <param name="operatorType1">The operator</param> to be used in the search
		/// <param name="value1">The first value of the criteria</param>
		/// <param name="fieldName2">The second field in the criteria</param>
		/// <param name="operatorType2">The operator</param> to be used in the search
		/// <param name="value2">The second value of the criteria</param>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName1, String operatorType1, Object value1,
		Constants.JalnoLor_SyFields fieldName2, String operatorType2, Object value2)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
				fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName1, String operatorType1, Object value1,
		String joinOperand, Constants.JalnoLor_SyFields fieldName2, String operatorType2, Object value2)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// joinOperand and the operators are placed into the SQL text word for word, so
				// each must be a valid SQL keyword or comparison such as AND, OR, =, <>, >=. The
				// values themselves travel as parameters.
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  "
					+ joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName1, String operatorType1, Object value1,
		String joinOperand1, Constants.JalnoLor_SyFields fieldName2, String operatorType2, Object value2, String joinOperand2,
		Constants.JalnoLor_SyFields fieldName3, String operatorType3, Object value3)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// No parentheses are added, so SQL precedence applies: with joinOperand1 = OR and
				// joinOperand2 = AND, the filter reads f1 OR (f2 AND f3), not (f1 OR f2) AND f3.
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  "
					+ joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " +
					fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		/// <summary>
		/// Selects records within the JalnoLor_Sys table based on the value specified of the field type.
		/// </summary>
		/// <param name="fieldName">The field type.</param>
		/// <param name="value">A value to search the JalnoLor_Sys table for.</param>
		/// <param name="sortField">The field to sort the values by.</param>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName, Object value, Constants.JalnoLor_SyFields sortField)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ORDER BY has no direction, so rows come back in ascending order of sortField.
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		/// <summary>
		/// Selects records within the JalnoLor_Sys table based on the value specified of the field type.
		/// </summary>
		/// <param name="fieldName">The field type.</param>
		/// <param name="value">A value to search the JalnoLor_Sys table for.</param>
		/// <param name="operatorType">Must be a type of operator, such as =, >, !=, <=, etc.</param>
		/// <param name="sortField">The field to sort the values by.</param>
		/// <returns>A list of JalnoLor_Sy objects.</returns>
		public static List<JalnoLor_Sy> SelectBy(Constants.JalnoLor_SyFields fieldName, String operatorType, Object value, Constants.JalnoLor_SyFields sortField)
		{
			List<JalnoLor_Sy> jalnolor_sys = new List<JalnoLor_Sy>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String sql = @"SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					jalnolor_sys.Add(ToObject(reader));
				}
			}
			return LoadObjects(jalnolor_sys);
		}

		#endregion

		#region Insert
		/// <summary>
		/// Creates a new record in the JalnoLor_Sys table.
		/// </summary>
		/// <remarks>
		/// After the record is created in the database, the newly created ID is set in the ID property.
		/// </remarks>
		public static bool Insert(ref JalnoLor_Sy jalnolor_sy)
		{
			Int32 result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is left out of the column list because the database assigns it.
				// SCOPE_IDENTITY is taken in the same batch so it refers to this insert, not to
				// rows added by other scopes.
				String sql = "INSERT INTO " + _tableName + 
				" (" + _AIFormPath + ", " + _AIDataPath + ", " + _AIFormName + ", " + _DefaultFieldEmail + ", " + _DefaultHQEmail + ", " + _IncludeJobHistory +
				 ", " + _StockLookup1 + ", " + _StockLookup2 + ", " + _StockLookup3 + ", " + _StockLookup4 + ") VALUES (@AIFormPath, @AIDataPath, @AIFormName, @DefaultFieldEmail, @DefaultHQEmail, @IncludeJobHistory, @StockLookup1, @StockLookup2, @StockLookup3, @StockLookup4) SET @ID = SCOPE_IDENTITY();";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "AIFormPath", jalnolor_sy.AIFormPath);
				AddParameter(command, "AIDataPath", jalnolor_sy.AIDataPath);
				AddParameter(command, "AIFormName", jalnolor_sy.AIFormName);
				AddParameter(command, "DefaultFieldEmail", jalnolor_sy.DefaultFieldEmail);
				AddParameter(command, "DefaultHQEmail", jalnolor_sy.DefaultHQEmail);
				AddParameter(command, "IncludeJobHistory", jalnolor_sy.IncludeJobHistory);
				AddParameter(command, "StockLookup1", jalnolor_sy.StockLookup1);
				AddParameter(command, "StockLookup2", jalnolor_sy.StockLookup2);
				AddParameter(command, "StockLookup3", jalnolor_sy.StockLookup3);
				AddParameter(command, "StockLookup4", jalnolor_sy.StockLookup4);
				// ID is declared as an Int32 output parameter, and its handle is kept just below
				// so the generated key can be read after execution.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter outputID = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				result = command.ExecuteNonQuery();
				// The output parameter holds the SCOPE_IDENTITY value set by the same batch, so it
				// is read only after ExecuteNonQuery has run. The cast to Int32 throws if no
				// identity value came back.
				jalnolor_sy.ID = (Int32)outputID.Value;
			}
			
			// ExecuteNonQuery returns rows affected, so one inserted row gives true.
			if (result > 0)
				return true;
			else
				return false;
		}
		#endregion
		
		#region Update
		/// <summary>
		/// Updates a record in the JalnoLor_Sys table.
		/// </summary>
		public static bool Update(JalnoLor_Sy jalnolor_sy)
		{
			Int32 result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Every settings column is overwritten, so fields left unset on the object replace
				// what is stored.
				String sql = "UPDATE " + _tableName + " SET " + _AIFormPath + "=@AIFormPath, " + _AIDataPath + "=@AIDataPath, " + _AIFormName +
				"=@AIFormName, " + _DefaultFieldEmail + "=@DefaultFieldEmail, " + _DefaultHQEmail + "=@DefaultHQEmail, " +
				_IncludeJobHistory + "=@IncludeJobHistory, " + _StockLookup1 + "=@StockLookup1, " + _StockLookup2 +
				"=@StockLookup2, " + _StockLookup3 + "=@StockLookup3, " + _StockLookup4 + "=@StockLookup4 WHERE " + _ID +
				"=@ID";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", jalnolor_sy.ID);
				AddParameter(command, "AIFormPath", jalnolor_sy.AIFormPath);
				AddParameter(command, "AIDataPath", jalnolor_sy.AIDataPath);
				AddParameter(command, "AIFormName", jalnolor_sy.AIFormName);
				AddParameter(command, "DefaultFieldEmail", jalnolor_sy.DefaultFieldEmail);
				AddParameter(command, "DefaultHQEmail", jalnolor_sy.DefaultHQEmail);
				AddParameter(command, "IncludeJobHistory", jalnolor_sy.IncludeJobHistory);
				AddParameter(command, "StockLookup1", jalnolor_sy.StockLookup1);
				AddParameter(command, "StockLookup2", jalnolor_sy.StockLookup2);
				AddParameter(command, "StockLookup3", jalnolor_sy.StockLookup3);
				AddParameter(command, "StockLookup4", jalnolor_sy.StockLookup4);
				connection.Open();
				result = command.ExecuteNonQuery();
			}
			
			// False means no row matched the ID, as well as any case where nothing was changed.
			if (result > 0)
				return true;
			else
				return false;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Deletes a record from the JalnoLor_Sys table by its primary key.
		/// </summary>
		public static bool Delete(JalnoLor_Sy jalnolor_sy)
		{
			Int32 result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Only the ID of the passed object is used. The other properties play no part in
				// which row is removed.
				String sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", jalnolor_sy.ID);
				connection.Open();

				result = command.ExecuteNonQuery();
			}
			
			// A missing ID deletes nothing and returns false.
			if (result > 0)
				return true;
			else
				return false;
		}
		#endregion

		#region Private methods
		#region ToObject
		/// <summary>
		/// Loads a JalnoLor_Sy object from a reader.
		/// </summary>
		/// <param name="reader">An IDataReader that contains the correct values to load the JalnoLor_Sy object.</param>
		/// <returns>A JalnoLor_Sy object.</returns>
		private static JalnoLor_Sy ToObject(IDataReader reader)
		{
			JalnoLor_Sy jalnolor_sy = new JalnoLor_Sy();

			// ID is parsed without a null check, so each row must carry an ID. A DBNull here would
			// fail to parse.
			jalnolor_sy.ID = Int32.Parse(reader[_ID].ToString());
			// Columns holding DBNull are skipped, leaving the property at whatever the new object
			// starts with.
			if (reader[_AIFormPath] != System.DBNull.Value) jalnolor_sy.AIFormPath = reader[_AIFormPath].ToString();
			if (reader[_AIDataPath] != System.DBNull.Value) jalnolor_sy.AIDataPath = reader[_AIDataPath].ToString();
			if (reader[_AIFormName] != System.DBNull.Value) jalnolor_sy.AIFormName = reader[_AIFormName].ToString();
			if (reader[_DefaultFieldEmail] != System.DBNull.Value) jalnolor_sy.DefaultFieldEmail = reader[_DefaultFieldEmail].ToString();
			if (reader[_DefaultHQEmail] != System.DBNull.Value) jalnolor_sy.DefaultHQEmail = reader[_DefaultHQEmail].ToString();
			// The value is parsed from its text form, so the column must read as "True" or
			// "False", as a bit column does.
			if (reader[_IncludeJobHistory] != System.DBNull.Value) jalnolor_sy.IncludeJobHistory = Boolean.Parse(reader[_IncludeJobHistory].ToString());
			// Each stock lookup column must hold a whole number within Int32 range, or Int32.Parse
			// throws.
			if (reader[_StockLookup1] != System.DBNull.Value) jalnolor_sy.StockLookup1 = Int32.Parse(reader[_StockLookup1].ToString());
			if (reader[_StockLookup2] != System.DBNull.Value) jalnolor_sy.StockLookup2 = Int32.Parse(reader[_StockLookup2].ToString());
			if (reader[_StockLookup3] != System.DBNull.Value) jalnolor_sy.StockLookup3 = Int32.Parse(reader[_StockLookup3].ToString());
			if (reader[_StockLookup4] != System.DBNull.Value) jalnolor_sy.StockLookup4 = Int32.Parse(reader[_StockLookup4].ToString());
			return jalnolor_sy;
		}
		#endregion

		#region LoadObject
		/// <summary>
		/// Run additional methods to properly load the JalnoLor_Sy object.
		/// </summary>
		/// <param name="jalnolor_sy">An JalnoLor_Sy object to load. The object should only contain values directly from the database.</param>
		/// <returns>A JalnoLor_Sy object.</returns>
		private static JalnoLor_Sy LoadObject(JalnoLor_Sy jalnolor_sy)
		{
			// The same instance read from the reader is returned unchanged. This is the single
			// place every select passes through before returning.
			JalnoLor_Sy result;
			result = jalnolor_sy;
			return result;
		}
		#endregion

		#region LoadObjects
		/// <summary>
		/// Run additional methods to properly load the list of JalnoLor_Sy objects.
		/// </summary>
		/// <param name="jalnolor_sys">A List<JalnoLor_Sy> of JalnoLor_Sy objects to load.</param>
		/// <returns>A List<JalnoLor_Sy> of JalnoLor_Sy objects.</returns>
		private static List<JalnoLor_Sy> LoadObjects(List<JalnoLor_Sy> jalnolor_sys)
		{
			// A new list is built, so callers never receive the list filled while reading.
			List<JalnoLor_Sy> result = new List<JalnoLor_Sy>();
			foreach (JalnoLor_Sy jalnolor_sy in jalnolor_sys)
			{
				result.Add(LoadObject(jalnolor_sy));
			}
			return result;
		}
		#endregion
		#endregion
	}
}
