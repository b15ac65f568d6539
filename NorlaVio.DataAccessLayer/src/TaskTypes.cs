/*
 * Maps rows of the TaskTypes table to TaskType entities and writes entities back, using the
 * ADO.NET interfaces. Each public method gets a fresh connection from DataConnection and builds
 * SQL from the table and column name fields. It binds values with the base class's AddParameter
 * and disposes the connection when its using block ends. Read paths go through ToObject for each
 * row and then LoadObjects. Insert, Update and Delete return whether ExecuteNonQuery reported a
 * positive row count. The SelectBy overloads take column names from the field enum and operators
 * only after CheckOperator accepts them.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.DataAccessLayer
{
	public class TaskTypes : DataAccessObject
	{

		public TaskTypes()
		{
		}


		#region declaration section
		#region table name

		/// <summary>
		/// Table name used in every statement built here.
		/// </summary>
		private static string _tableName = "TaskTypes";
		#endregion table name

		#region columns
		/// <summary>
		/// Each name is both a SQL identifier and the key for reading that field from the data
		/// reader, so renaming one affects both queries and row mapping.
		/// </summary>
		private static string _ID = "ID"; 
		private static string _Description = "Description"; 
		private static string _IsActive = "IsActive"; 
		private static string _Timed = "Timed"; 
		private static string _Rate = "Rate"; 
		private static string _GLAccount = "GLAccount"; 
		#endregion columns
		#endregion declaration section


		#region class method
		#region data services
		/// <returns>List<NorlaVio.BusinessEntities.TaskType></returns>
		public static List<NorlaVio.BusinessEntities.TaskType> SelectAll()
		{
			List<NorlaVio.BusinessEntities.TaskType> collection = new List<NorlaVio.BusinessEntities.TaskType>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Selects every column, which ToObject needs to read all six fields.
				string commandText = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, commandText);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			// No rows gives an empty list rather than null.
			return LoadObjects(collection);
		}

		/// <param name="id">ID field</param>
		/// <returns>NorlaVio.BusinessEntities.TaskType</returns>
		public static NorlaVio.BusinessEntities.TaskType SelectById(int id)
		{
			// Stays the result when the query returns no row; the ID test below then decides
			// between this object and null.
			NorlaVio.BusinessEntities.TaskType collection = new NorlaVio.BusinessEntities.TaskType();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				// If more than one row came back, only the last is kept.
				while (reader.Read())
				{
					collection = ToObject(reader);
				}
			}

			// A positive ID means a row was read. Otherwise null is returned, provided a new
			// TaskType's ID is not positive.
			if (collection.ID > 0)
			{
				return LoadObject(collection);
			}
			
			return null;
		}

		/// <param name="fieldName">Constants.TaskTypeFields</param>
		/// <param name="value">value</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskType></returns>
		public static List<NorlaVio.BusinessEntities.TaskType> SelectBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.TaskType> collection = new List<NorlaVio.BusinessEntities.TaskType>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The enum's member name is written into the SQL as a column name, so it must
				// match a real column. The value goes in as the @value parameter.
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + ( fieldName) .ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			return LoadObjects(collection);
		}

		/// <param name="fieldName">Constants.TaskTypeFields</param>
		/// <param name="operatorType">"&gt;, &lt;, >=, &lt;=, =" </param>
		/// <param name="value">value</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskType></returns>
		public static List<NorlaVio.BusinessEntities.TaskType> SelectBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.TaskType> collection = new List<NorlaVio.BusinessEntities.TaskType>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The operator is checked while the text is built, so a bad operator throws before
				// the connection opens.
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + ( fieldName) .ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			return LoadObjects(collection);
		}

		/// <param name="fieldName">Constants.TaskTypeFields</param>
		/// <param name="value">value</param>
		/// <param name="sortField">Constants.TaskTypeFields</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskType></returns>
		public static List<NorlaVio.BusinessEntities.TaskType> SelectBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.TaskTypeFields sortField)
		{
			List<NorlaVio.BusinessEntities.TaskType> collection = new List<NorlaVio.BusinessEntities.TaskType>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Filters on equality and sorts ascending by the column named by sortField.
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + ( fieldName) .ToString() + " = @value ORDER BY " + ( sortField) .ToString();
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			return LoadObjects(collection);
		}

		/// <param name="fieldName">Constants.TaskTypeFields</param>
		/// <param name="operatorType">"&gt;, &lt;, >=, &lt;=, =" </param>
		/// <param name="value">value</param>
		/// <param name="sortField">Constants.TaskTypeFields</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskType></returns>
		public static List<NorlaVio.BusinessEntities.TaskType> SelectBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, string operatorType, object value,  NorlaVio.BusinessEntities.Constants.TaskTypeFields sortField)
		{
			List<NorlaVio.BusinessEntities.TaskType> collection = new List<NorlaVio.BusinessEntities.TaskType>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// For example, Rate, ">=", 50m, Description gives "WHERE Rate >= @value ORDER BY
				// Description".
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + ( fieldName) .ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + ( sortField) .ToString();
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			return LoadObjects(collection);
		}

		/// <param name="tasktype">NorlaVio.BusinessEntities.TaskType</param>
		/// <returns>bool</returns>
		public static bool Insert(ref NorlaVio.BusinessEntities.TaskType tasktype)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is assigned by the database. SCOPE_IDENTITY returns the identity value made
				// by this insert, and SET stores it in the @ID output parameter.
				string commandText = "INSERT INTO " + _tableName  + " (" 
				+ _Description + ", " 
				+ _IsActive + ", " 
				+ _Timed + ", " 
				+ _Rate + ", " 
				+ _GLAccount + ") "
				+ "VALUES (@Description, @IsActive, @Timed, @Rate, @GLAccount) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "Description", tasktype.Description);
				AddParameter(command, "IsActive", tasktype.IsActive);
				AddParameter(command, "Timed", tasktype.Timed);
				AddParameter(command, "Rate", tasktype.Rate);
				AddParameter(command, "GLAccount", tasktype.GLAccount);

				// Output parameter with no input value; the server fills it in during execution.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// Kept so the identity can be read after ExecuteNonQuery, once the output value is
				// filled in.
				IDataParameter idatap = (IDataParameter) command.Parameters["ID"];

				connection.Open();

				result = command.ExecuteNonQuery();

				// Writes the new ID into the caller's entity through the ref argument. The cast
				// expects an int value in the output parameter.
				tasktype.ID = (int) idatap.Value;

			}


			// True when the reported row count is positive.
			return (result > 0);
		}

		/// <param name="tasktype">NorlaVio.BusinessEntities.TaskType</param>
		/// <returns>bool</returns>
		public static bool Update(NorlaVio.BusinessEntities.TaskType tasktype)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{

				// Every column except ID is overwritten from the entity, and ID picks the row.
				// Fields the caller left at their defaults are written as those defaults.
				string commandText = "UPDATE " + _tableName + " SET " 
				+ _Description + "=@Description, "
				+ _IsActive + "=@IsActive, "
				+ _Timed + "=@Timed, "
				+ _Rate + "=@Rate, "
				+ _GLAccount + "=@GLAccount WHERE "
				+ _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", tasktype.ID);
				AddParameter(command, "Description", tasktype.Description);
				AddParameter(command, "IsActive", tasktype.IsActive);
				AddParameter(command, "Timed", tasktype.Timed);
				AddParameter(command, "Rate", tasktype.Rate);
				AddParameter(command, "GLAccount", tasktype.GLAccount);
				connection.Open();

				result = command.ExecuteNonQuery();

			}


			return (result > 0);
		}

		/// <param name="tasktype">NorlaVio.BusinessEntities.TaskType</param>
		/// <returns>bool</returns>
		public static bool Delete(NorlaVio.BusinessEntities.TaskType tasktype)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
			
				// Deletes by ID only; no other field of the entity is read.
				string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", tasktype.ID);
				connection.Open();

				result = command.ExecuteNonQuery();

			}


			// False when no row with that ID existed.
			return (result > 0);
		}
		#endregion data services

		#region helper method
		/// <summary>
		/// Allows only a fixed set of operators into the SQL text and returns the normalised form
		/// that gets used.
		/// </summary>
		private static string CheckOperator(string operatorType)
		{
			// Null becomes empty and is rejected. Trimming and upper-casing let "<= " pass as "<="
			// and "not like" pass as "NOT LIKE".
			string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
			switch (op)
			{
				case "=":
				case "<>":
				case "!=":
				case "<":
				case ">":
				case "<=":
				case ">=":
				case "LIKE":
				case "NOT LIKE":
					return op;
			}
			// Raised for any text outside the accepted set, including an empty operator.
			throw new ArgumentException("Unsupported operator.", "operatorType");
		}

		/// <summary>
		/// Fills a new TaskType from the reader's current row. DBNull columns are skipped, so those
		/// properties keep their initial values.
		/// </summary>
		private static NorlaVio.BusinessEntities.TaskType ToObject(IDataReader reader)
		{
			NorlaVio.BusinessEntities.TaskType tasktype = new NorlaVio.BusinessEntities.TaskType();

			// No null check here, so the ID column must hold a value whose text parses as an
			// integer.
			tasktype.ID = int.Parse(reader[_ID].ToString());
			if (reader[_Description] != DBNull.Value)
			tasktype.Description = reader[_Description].ToString();
			// bool.Parse reads the printed form of a boolean column, such as "True", and does not
			// accept "1".
			if (reader[_IsActive] != DBNull.Value)
			tasktype.IsActive = bool.Parse(reader[_IsActive].ToString());
			if (reader[_Timed] != DBNull.Value)
			tasktype.Timed = bool.Parse(reader[_Timed].ToString());
			// The decimal goes to text and back in the same culture, so 12.50 prints as "12.50"
			// and parses back to 12.50.
			if (reader[_Rate] != DBNull.Value)
			tasktype.Rate = decimal.Parse(reader[_Rate].ToString());
			if (reader[_GLAccount] != DBNull.Value)
			tasktype.GLAccount = reader[_GLAccount].ToString();

			return tasktype;

		}

		/// <summary>
		/// Passes the entity through unchanged; reads route each result through here.
		/// </summary>
		private static NorlaVio.BusinessEntities.TaskType LoadObject(NorlaVio.BusinessEntities.TaskType tasktype)
		{
			return tasktype;
		}

		/// <summary>
		/// Builds a new list holding the same instances in the order they were read.
		/// </summary>
		private static List<NorlaVio.BusinessEntities.TaskType> LoadObjects(List<NorlaVio.BusinessEntities.TaskType> tasktypes)
		{
			List<NorlaVio.BusinessEntities.TaskType> rValue = new List<NorlaVio.BusinessEntities.TaskType>();

			foreach(NorlaVio.BusinessEntities.TaskType tasktype in tasktypes)
			{

				rValue.Add(LoadObject(tasktype));
			}

			return rValue;
		}
		#endregion helper metod
		#endregion class method
	}
}
