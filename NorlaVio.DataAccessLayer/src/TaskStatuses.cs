/*
 * Maps rows of the TaskStatuses table to TaskStatuses entities and writes entities back, using
 * only the ADO.NET interfaces. Each public method opens its own connection from DataConnection and
 * builds SQL from the table and column name fields below. It binds values through the AddParameter
 * helper from the base class, and the using block disposes the connection when the method ends.
 * Reads turn each row into an entity with ToObject and pass the list through LoadObjects. Writes
 * report success when ExecuteNonQuery returns a positive row count. The SelectBy overloads put
 * enum names straight into the SQL text, and they accept an operator only after CheckOperator has
 * checked it.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.DataAccessLayer
{
	public class TaskStatuses : DataAccessObject
	{

		public TaskStatuses()
		{
		}


		#region declaration section
		#region table name

		/// <summary>
		/// Table name used in every statement this class builds.
		/// </summary>
		private static string _tableName = "TaskStatuses";
		#endregion table name

		#region columns
		/// <summary>
		/// Column names serve twice: as identifiers in the SQL text and as keys for reading fields
		/// from the data reader. Renaming one changes both uses.
		/// </summary>
		private static string _ID = "ID"; 
		private static string _StatusCode = "StatusCode"; 
		private static string _TaskStatus = "TaskStatus"; 
		private static string _IsActive = "IsActive"; 
		private static string _UpdateJobStatus = "UpdateJobStatus"; 
		#endregion columns
		#endregion declaration section


		#region class method
		#region data services
		/// <returns>List<NorlaVio.BusinessEntities.TaskStatuses></returns>
		public static List<NorlaVio.BusinessEntities.TaskStatuses> SelectAll()
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> collection = new List<NorlaVio.BusinessEntities.TaskStatuses>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Every column is selected, so ToObject can read all five fields by name.
				string commandText = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, commandText);
				connection.Open();

				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					collection.Add(ToObject(reader));
				}
			}

			// An empty table yields an empty list, not null.
			return LoadObjects(collection);
		}

		/// <param name="id">ID field</param>
		/// <returns>NorlaVio.BusinessEntities.TaskStatuses</returns>
		public static NorlaVio.BusinessEntities.TaskStatuses SelectById(int id)
		{
			// If no row is read, this new entity stays the result, and the ID check below decides
			// what is returned.
			NorlaVio.BusinessEntities.TaskStatuses collection = new NorlaVio.BusinessEntities.TaskStatuses();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();
				// When several rows match, each one overwrites the last, so the final row read
				// wins.
				while (reader.Read())
				{
					collection = ToObject(reader);
				}
			}

			// Returns null unless a row with a positive ID was read. For example, id 7 with no
			// matching row keeps the new entity, which returns null as long as a new entity's ID
			// is not positive.
			if (collection.ID > 0)
			{
				return LoadObject(collection);
			}
			
			return null;
		}

		/// <param name="fieldName">Constants.TaskStatuFields</param>
		/// <param name="value">value</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskStatuses></returns>
		public static List<NorlaVio.BusinessEntities.TaskStatuses> SelectBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> collection = new List<NorlaVio.BusinessEntities.TaskStatuses>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The enum member's name becomes the column name, so member names must match the
				// table's column names. The value itself goes in as the @value parameter.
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

		/// <param name="fieldName">Constants.TaskStatuFields</param>
		/// <param name="operatorType">"&gt;, &lt;, >=, &lt;=, =" </param>
		/// <param name="value">value</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskStatuses></returns>
		public static List<NorlaVio.BusinessEntities.TaskStatuses> SelectBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> collection = new List<NorlaVio.BusinessEntities.TaskStatuses>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// CheckOperator runs while the string is being built, so an unsupported operator
				// throws before any connection is opened.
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

		/// <param name="fieldName">Constants.TaskStatuFields</param>
		/// <param name="value">value</param>
		/// <param name="sortField">Constants.TaskStatuFields</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskStatuses></returns>
		public static List<NorlaVio.BusinessEntities.TaskStatuses> SelectBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, object value, NorlaVio.BusinessEntities.Constants.TaskStatuFields sortField)
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> collection = new List<NorlaVio.BusinessEntities.TaskStatuses>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The sort column is also an enum name. ORDER BY with no direction sorts
				// ascending.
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

		/// <param name="fieldName">Constants.TaskStatuFields</param>
		/// <param name="operatorType">"&gt;, &lt;, >=, &lt;=, =" </param>
		/// <param name="value">value</param>
		/// <param name="sortField">Constants.TaskStatuFields</param>
		/// <returns>List<NorlaVio.BusinessEntities.TaskStatuses></returns>
		public static List<NorlaVio.BusinessEntities.TaskStatuses> SelectBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, string operatorType, object value,  NorlaVio.BusinessEntities.Constants.TaskStatuFields sortField)
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> collection = new List<NorlaVio.BusinessEntities.TaskStatuses>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Combines the checked operator with the ORDER BY clause. For example, StatusCode,
				// "like", "A%", TaskStatus gives "WHERE StatusCode LIKE @value ORDER BY
				// TaskStatus".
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

		/// <param name="taskstatu">NorlaVio.BusinessEntities.TaskStatuses</param>
		/// <returns>bool</returns>
		public static bool Insert(ref NorlaVio.BusinessEntities.TaskStatuses taskstatu)
		{
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is left out of the column list because the database assigns it.
				// SCOPE_IDENTITY then copies that new identity into the @ID output parameter in
				// the same batch.
				string commandText = "INSERT INTO " + _tableName  + " (" 
				+ _StatusCode + ", " 
				+ _TaskStatus + ", " 
				+ _IsActive + ", " 
				+ _UpdateJobStatus + ") "
				+ "VALUES (@StatusCode, @TaskStatus, @IsActive, @UpdateJobStatus) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "StatusCode", taskstatu.StatusCode);
				AddParameter(command, "TaskStatus", taskstatu.TaskStatus);
				AddParameter(command, "IsActive", taskstatu.IsActive);
				AddParameter(command, "UpdateJobStatus", taskstatu.UpdateJobStatus);

				// The output parameter is registered with no value, and the server fills it in.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// A reference to the parameter is kept so its value can be read once the command
				// has run.
				IDataParameter idatap = (IDataParameter) command.Parameters["ID"];

				connection.Open();

				result = command.ExecuteNonQuery();

				// The ID is written back to the caller's entity, which is why the entity is passed
				// by ref. The cast needs the output to hold an int after execution.
				taskstatu.ID = (int) idatap.Value;

			}


			// True when the row count reported for the insert is positive.
			return (result > 0);
		}

		/// <param name="taskstatu">NorlaVio.BusinessEntities.TaskStatuses</param>
		/// <returns>bool</returns>
		public static bool Update(NorlaVio.BusinessEntities.TaskStatuses taskstatu)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{

				// The TaskStatus value is bound under the name TaskStatus_, and this text and the
				// AddParameter call below must keep that name the same. The WHERE clause matches
				// on ID alone, so ID itself is never changed.
				string commandText = "UPDATE " + _tableName + " SET " 
				+ _StatusCode + "=@StatusCode, "
				+ _TaskStatus + "=@TaskStatus_, "
				+ _IsActive + "=@IsActive, "
				+ _UpdateJobStatus + "=@UpdateJobStatus WHERE "
				+ _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", taskstatu.ID);
				AddParameter(command, "StatusCode", taskstatu.StatusCode);
				AddParameter(command, "TaskStatus_", taskstatu.TaskStatus);
				AddParameter(command, "IsActive", taskstatu.IsActive);
				AddParameter(command, "UpdateJobStatus", taskstatu.UpdateJobStatus);
				connection.Open();

				result = command.ExecuteNonQuery();

			}


			return (result > 0);
		}

		/// <param name="taskstatu">NorlaVio.BusinessEntities.TaskStatuses</param>
		/// <returns>bool</returns>
		public static bool Delete(NorlaVio.BusinessEntities.TaskStatuses taskstatu)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
			
				// Only the entity's ID is used to choose the row to delete.
				string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", taskstatu.ID);
				connection.Open();

				result = command.ExecuteNonQuery();

			}


			// False when no row had that ID.
			return (result > 0);
		}
		#endregion data services

		#region helper method
		/// <summary>
		/// Checks the operator against a fixed set before it is put into SQL text, and returns the
		/// normalised form.
		/// </summary>
		private static string CheckOperator(string operatorType)
		{
			// A null operator becomes empty and is rejected. Whitespace is trimmed and case is
			// raised, so " like " passes as "LIKE", while "not  like" with two spaces does not
			// match.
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
			// Any operator outside the set is rejected with ArgumentException.
			throw new ArgumentException("Unsupported operator.", "operatorType");
		}

		/// <summary>
		/// Builds one entity from the reader's current row. Null columns are skipped, so those
		/// properties keep the values a new entity starts with.
		/// </summary>
		private static NorlaVio.BusinessEntities.TaskStatuses ToObject(IDataReader reader)
		{
			NorlaVio.BusinessEntities.TaskStatuses taskstatu = new NorlaVio.BusinessEntities.TaskStatuses();

			// ID has no null check and is parsed from its text, so the column must hold a value
			// that reads as an integer.
			taskstatu.ID = int.Parse(reader[_ID].ToString());
			if (reader[_StatusCode] != DBNull.Value)
			taskstatu.StatusCode = reader[_StatusCode].ToString();
			if (reader[_TaskStatus] != DBNull.Value)
			taskstatu.TaskStatus = reader[_TaskStatus].ToString();
			// bool.Parse accepts the text "True" or "False" in any case, which is how a boolean
			// column value prints. For example, a true bit value prints "True" and parses back to
			// true.
			if (reader[_IsActive] != DBNull.Value)
			taskstatu.IsActive = bool.Parse(reader[_IsActive].ToString());
			if (reader[_UpdateJobStatus] != DBNull.Value)
			taskstatu.UpdateJobStatus = bool.Parse(reader[_UpdateJobStatus].ToString());

			return taskstatu;

		}

		/// <summary>
		/// Returns the entity unchanged; every read path sends its results through here.
		/// </summary>
		private static NorlaVio.BusinessEntities.TaskStatuses LoadObject(NorlaVio.BusinessEntities.TaskStatuses taskstatu)
		{
			return taskstatu;
		}

		/// <summary>
		/// Copies the entities into a new list, keeping reader order and the same instances.
		/// </summary>
		private static List<NorlaVio.BusinessEntities.TaskStatuses> LoadObjects(List<NorlaVio.BusinessEntities.TaskStatuses> taskstatus)
		{
			List<NorlaVio.BusinessEntities.TaskStatuses> rValue = new List<NorlaVio.BusinessEntities.TaskStatuses>();

			foreach(NorlaVio.BusinessEntities.TaskStatuses taskstatu in taskstatus)
			{

				rValue.Add(LoadObject(taskstatu));
			}

			return rValue;
		}
		#endregion helper metod
		#endregion class method
	}
}
