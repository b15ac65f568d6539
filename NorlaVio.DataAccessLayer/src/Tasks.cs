/*
 * Reads and writes rows of the Tasks table as Task entities, using the connection and command
 * objects that DataConnection provides. Each public method opens its own connection inside a using
 * block. It builds SQL text from the column-name fields, binds values through the inherited
 * AddParameter, and runs the command. Every read turns each row into an entity with ToObject and
 * then passes it through LoadObjects or LoadObject, which return the entities unchanged. Insert
 * reads back the database-generated key through an output parameter, while Update and Delete match
 * on ID and report whether any row was affected.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{ 
	/// <summary>
	/// Holds no instance state, so each call is independent, and the only data the members share is
	/// the table and column names below.
	/// </summary>
	public class Tasks : DataAccessObject

	{

		#region "Data Members"

        /// <summary>
        /// These strings are both spliced into every SQL statement and used as column keys in
        /// ToObject, so each one must match the real column name exactly.
        /// </summary>
        private static string _tableName = "Tasks";
		private static string _ID = "ID";
		private static string _JobID = "JobID";
		private static string _ProjectID = "ProjectID";
		private static string _TaskNum = "TaskNum";
		private static string _JobNum = "JobNum";
		private static string _ItemID = "ItemID";
		private static string _Details = "Details";
		private static string _StartDateTime = "StartDateTime";
		private static string _EndDateTime = "EndDateTime";
		private static string _Duration = "Duration";
		private static string _EmpID = "EmpID";
		private static string _TaskType = "TaskType";
		private static string _TaskStatus = "TaskStatus";
		private static string _EquipID = "EquipID";
		private static string _TaskContact = "TaskContact";
		private static string _PartsRequired = "PartsRequired";
		private static string _PartsOrdered = "PartsOrdered";
		private static string _PartsReceived = "PartsReceived";
		private static string _Charge = "Charge";
		private static string _GLAccount = "GLAccount";
		private static string _Invoiced = "Invoiced";
		private static string _UpdateUser = "UpdateUser";
		private static string _Updated = "Updated";
		
		#endregion


		#region "Select Functions"

		#region "Multi-Object Functions"

		/// <summary>
		/// Returns every row in the table, or an empty list when the table is empty, with each
		/// entity passed through LoadObjects.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Task> SelectAll()
		{
            var tasks = new List<NorlaVio.BusinessEntities.Task>();

			using (IDbConnection connection = DataConnection.Connection())
			{
                var strSql = "SELECT * FROM " + _tableName;
			
				IDbCommand command = DataConnection.Command(connection, strSql);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					tasks.Add(ToObject(reader));
				}
			}
		
			return LoadObjects(tasks);

		}


		/// <summary>
		/// Returns null when no row matches. This relies on a freshly constructed Task having an ID
		/// that is not above 0, which is the case when ID keeps the int default.
		/// </summary>
		public static Task SelectById(int id)
		{
            var task = new NorlaVio.BusinessEntities.Task();

			using (IDbConnection connection = DataConnection.Connection())
			{
                var strSql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
			
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "ID", id);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				// If more than one row matched, each pass overwrites task, so the last row read
				// would be the one returned.
				while (reader.Read())
				{
					task = ToObject(reader);
				}
			}

			// For example, an id of 42 that exists gives task.ID 42, so the entity is returned. An
			// id with no row leaves the fresh Task in place and null is returned.
			if (task.ID > 0) { return LoadObject(task); } else { return null; }	

		}


		/// <summary>
		/// Equality filter on one column. The column name comes from the enum member's ToString, so
		/// TaskFields member names must be spelled exactly like the table's columns, while the
		/// value itself is bound as a parameter.
		/// </summary>
		public static List<Task> SelectBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, object value)
		{
            var tasks = new List<NorlaVio.BusinessEntities.Task>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Only the enum-derived column name is concatenated into the text; the compared
				// value travels as @value.
				var strSql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					tasks.Add(ToObject(reader));
				}
				
			}

			return LoadObjects(tasks);

		}


		/// <summary>
		/// Like the equality overload, but the comparison comes from the caller. ToSqlOperator
		/// limits it to a fixed set, so for example "LIKE" with value "%pump%" is allowed.
		/// </summary>
		public static List<Task> SelectBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, string operatorType, object value)
		{
            var tasks = new List<NorlaVio.BusinessEntities.Task>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// ToSqlOperator runs while the SQL text is being built, so an unsupported operator
				// throws before the connection is opened, and the using block still disposes the
				// connection.
				var strSql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ToSqlOperator(operatorType) + " @value";

				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "@value", value);
                connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
                    tasks.Add(ToObject(reader));
				}
				
			}

			return LoadObjects(tasks);

		}


		/// <summary>
		/// Equality filter with the rows ordered by a second enum column. No direction is given, so
		/// the database default applies, which is ascending.
		/// </summary>
		public static List<Task> SelectBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, object value, NorlaVio.BusinessEntities.Constants.TaskFields sortField)
		{
            var tasks = new List<NorlaVio.BusinessEntities.Task>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				var strSql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
			
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "@value", value);
                connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
                    tasks.Add(ToObject(reader));
				}
				
			}

			return LoadObjects(tasks);

		}


		/// <summary>
		/// Combines a whitelisted comparison operator with an ORDER BY column. Both column names
		/// come from enum ToString and the value is bound as a parameter.
		/// </summary>
		public static List<Task> SelectBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName , string operatorType, object value, NorlaVio.BusinessEntities.Constants.TaskFields sortField)
		{
            var tasks = new List<NorlaVio.BusinessEntities.Task>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				var strSql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ToSqlOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
			
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
                    tasks.Add(ToObject(reader));
				}
				
			}

			return LoadObjects(tasks);

		}


		#endregion		

		#endregion

		#region "Insert Function"

		public static bool Insert(ref Task task)
		{
			int retVal = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{

				var strSql =
					"INSERT INTO " + _tableName + " (" + _JobID + ", " + _ProjectID + ", " + _TaskNum + ", " + _JobNum + ", " + _ItemID + ", " + _Details + ", " + _StartDateTime + ", " + _EndDateTime + ", " + _Duration + ", " + _EmpID + ", " + _TaskType + ", " + _TaskStatus + ", " + _EquipID + ", " + _TaskContact + ", " + _PartsRequired + ", " + _PartsOrdered + ", " + _PartsReceived + ", " + _Charge + ", " + _GLAccount + ", " + _Invoiced + ", " + _UpdateUser + ", " + _Updated + ") VALUES (@JobID, @ProjectID, @TaskNum, @JobNum, @ItemID, @Details, @StartDateTime, @EndDateTime, @Duration, @EmpID, @TaskType, @TaskStatus, @EquipID, @TaskContact, @PartsRequired, @PartsOrdered, @PartsReceived, @Charge, @GLAccount, @Invoiced, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";
				
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "JobID", task.JobID);
				AddParameter(command, "ProjectID", task.ProjectID);
				AddParameter(command, "TaskNum", task.TaskNum);
				AddParameter(command, "JobNum", task.JobNum);
				AddParameter(command, "ItemID", task.ItemID);
				AddParameter(command, "Details", task.Details);
				AddParameter(command, "StartDateTime", task.StartDateTime);
				AddParameter(command, "EndDateTime", task.EndDateTime);
				AddParameter(command, "Duration", task.Duration);
				AddParameter(command, "EmpID", task.EmpID);
				AddParameter(command, "TaskType", task.TaskType);
				AddParameter(command, "TaskStatus", task.TaskStatus);
				AddParameter(command, "EquipID", task.EquipID);
				AddParameter(command, "TaskContact", task.TaskContact);
				AddParameter(command, "PartsRequired", task.PartsRequired);
				AddParameter(command, "PartsOrdered", task.PartsOrdered);
				AddParameter(command, "PartsReceived", task.PartsReceived);
				AddParameter(command, "Charge", task.Charge);
				AddParameter(command, "GLAccount", task.GLAccount);
				AddParameter(command, "Invoiced", task.Invoiced);
				AddParameter(command, "UpdateUser", task.UpdateUser);
				AddParameter(command, "Updated", task.Updated);
				// The output parameter must be added before execution, and its Value can only be
				// read after ExecuteNonQuery has run.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				var outputParam = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				// ExecuteNonQuery returns the number of affected rows, so a count above zero means
				// the INSERT created a row.
				retVal = command.ExecuteNonQuery();
				task.ID = (int)outputParam.Value;
			}

			return (retVal > 0);

		}

		#endregion
		
		#region "Update Function"

		/// <summary>
		/// Overwrites all 22 data columns with the entity's current values. A caller should
		/// therefore start from a fully loaded Task, because any property left at its default
		/// replaces the stored value. Returns false when no row has the given ID.
		/// </summary>
		public static bool Update(Task task)
		{
			int retVal = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				var strSql =
					"UPDATE " + _tableName + " SET " +
					_JobID + "=@JobID, " +
					_ProjectID + "=@ProjectID, " +
					_TaskNum + "=@TaskNum, " +
					_JobNum + "=@JobNum, " +
					_ItemID + "=@ItemID, " +
					_Details + "=@Details, " +
					_StartDateTime + "=@StartDateTime, " +
					_EndDateTime + "=@EndDateTime, " +
					_Duration + "=@Duration, " +
					_EmpID + "=@EmpID, " +
					_TaskType + "=@TaskType, " +
					_TaskStatus + "=@TaskStatus, " +
					_EquipID + "=@EquipID, " +
					_TaskContact + "=@TaskContact, " +
					_PartsRequired + "=@PartsRequired, " +
					_PartsOrdered + "=@PartsOrdered, " +
					_PartsReceived + "=@PartsReceived, " +
					_Charge + "=@Charge, " +
					_GLAccount + "=@GLAccount, " +
					_Invoiced + "=@Invoiced, " +
					_UpdateUser + "=@UpdateUser, " +
					_Updated + "=@Updated " +
					" WHERE " + _ID + "=@ID";
											
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "ID", task.ID);
				AddParameter(command, "JobID", task.JobID);
				AddParameter(command, "ProjectID", task.ProjectID);
				AddParameter(command, "TaskNum", task.TaskNum);
				AddParameter(command, "JobNum", task.JobNum);
				AddParameter(command, "ItemID", task.ItemID);
				AddParameter(command, "Details", task.Details);
				AddParameter(command, "StartDateTime", task.StartDateTime);
				AddParameter(command, "EndDateTime", task.EndDateTime);
				AddParameter(command, "Duration", task.Duration);
				AddParameter(command, "EmpID", task.EmpID);
				AddParameter(command, "TaskType", task.TaskType);
				AddParameter(command, "TaskStatus", task.TaskStatus);
				AddParameter(command, "EquipID", task.EquipID);
				AddParameter(command, "TaskContact", task.TaskContact);
				AddParameter(command, "PartsRequired", task.PartsRequired);
				AddParameter(command, "PartsOrdered", task.PartsOrdered);
				AddParameter(command, "PartsReceived", task.PartsReceived);
				AddParameter(command, "Charge", task.Charge);
				AddParameter(command, "GLAccount", task.GLAccount);
				AddParameter(command, "Invoiced", task.Invoiced);
				AddParameter(command, "UpdateUser", task.UpdateUser);
				AddParameter(command, "Updated", task.Updated);
				connection.Open();
				retVal = command.ExecuteNonQuery();
			}


			return (retVal > 0);
		}

		#endregion

		
		#region "Delete Function"

		/// <summary>
		/// Only task.ID is used, and the other properties are ignored. Returns false when no row
		/// with that ID exists.
		/// </summary>
		public static bool Delete(Task task)
		{
			int retVal = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				var strSql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
 
				IDbCommand command = DataConnection.Command(connection, strSql);
				AddParameter(command, "ID", task.ID);
				connection.Open();
				retVal = command.ExecuteNonQuery();
			}

			return (retVal > 0);

		}

		#endregion

		#region "Helper Functions"
 
	  	 
		/// <summary>
		/// Builds an entity from the reader's current row. ID is parsed without a null check, so it
		/// must be present. Every other column is set only when it is not DBNull, so a null column
		/// leaves the entity's default value. Each value is turned into text and parsed back, which
		/// means the parse uses the same current-culture format that ToString produced.
		/// </summary>
		private static Task ToObject(IDataReader reader)
		{
			var task = new NorlaVio.BusinessEntities.Task
						{
                            ID = int.Parse(reader[_ID].ToString())
						};


			if (reader[_JobID] != DBNull.Value) { task.JobID = int.Parse(reader[_JobID].ToString()); }
			if (reader[_ProjectID] != DBNull.Value) { task.ProjectID = int.Parse(reader[_ProjectID].ToString()); }
			if (reader[_TaskNum] != DBNull.Value) { task.TaskNum = int.Parse(reader[_TaskNum].ToString()); }
			// JobNum, Details and TaskContact are kept as plain text, with no parsing.
			if (reader[_JobNum] != DBNull.Value) { task.JobNum = reader[_JobNum].ToString(); }
			if (reader[_ItemID] != DBNull.Value) { task.ItemID = int.Parse(reader[_ItemID].ToString()); }
			if (reader[_Details] != DBNull.Value) { task.Details = reader[_Details].ToString(); }
			if (reader[_StartDateTime] != DBNull.Value) { task.StartDateTime = DateTime.Parse(reader[_StartDateTime].ToString()); }
			if (reader[_EndDateTime] != DBNull.Value) { task.EndDateTime = DateTime.Parse(reader[_EndDateTime].ToString()); }
			// Duration is parsed as a decimal, so a value such as 1.5 hours keeps its fraction.
			if (reader[_Duration] != DBNull.Value) { task.Duration = decimal.Parse(reader[_Duration].ToString()); }
			if (reader[_EmpID] != DBNull.Value) { task.EmpID = int.Parse(reader[_EmpID].ToString()); }
			if (reader[_TaskType] != DBNull.Value) { task.TaskType = int.Parse(reader[_TaskType].ToString()); }
			if (reader[_TaskStatus] != DBNull.Value) { task.TaskStatus = int.Parse(reader[_TaskStatus].ToString()); }
			if (reader[_EquipID] != DBNull.Value) { task.EquipID = int.Parse(reader[_EquipID].ToString()); }
			if (reader[_TaskContact] != DBNull.Value) { task.TaskContact = reader[_TaskContact].ToString(); }
			// bool.Parse accepts the "True"/"False" text that a Boolean value prints, as
			// PartsRequired, Charge and Invoiced do here.
			if (reader[_PartsRequired] != DBNull.Value) { task.PartsRequired = bool.Parse(reader[_PartsRequired].ToString()); }
			// PartsOrdered and PartsReceived are read as date-times rather than flags, unlike
			// PartsRequired.
			if (reader[_PartsOrdered] != DBNull.Value) { task.PartsOrdered = DateTime.Parse(reader[_PartsOrdered].ToString()); }
			if (reader[_PartsReceived] != DBNull.Value) { task.PartsReceived = DateTime.Parse(reader[_PartsReceived].ToString()); }
			if (reader[_Charge] != DBNull.Value) { task.Charge = bool.Parse(reader[_Charge].ToString()); }
			if (reader[_GLAccount] != DBNull.Value) { task.GLAccount = int.Parse(reader[_GLAccount].ToString()); }
			if (reader[_Invoiced] != DBNull.Value) { task.Invoiced = bool.Parse(reader[_Invoiced].ToString()); }
			if (reader[_UpdateUser] != DBNull.Value) { task.UpdateUser = int.Parse(reader[_UpdateUser].ToString()); }
			if (reader[_Updated] != DBNull.Value) { task.Updated = DateTime.Parse(reader[_Updated].ToString()); }
			

			return task;
		}	

		
		/// <summary>
		/// Returns its argument unchanged. It is the single step that every read result passes
		/// through, both directly from SelectById and through LoadObjects.
		/// </summary>
		private static Task LoadObject(NorlaVio.BusinessEntities.Task task)
		{
            return task;
		}


		/// <summary>
		/// Acts as a whitelist that keeps concatenated SQL limited to known comparison operators.
		/// The input is trimmed and matched in upper case, but the trimmed text is returned as
		/// given. For example, " like " passes as "like", while null becomes empty and throws
		/// ArgumentException.
		/// </summary>
		private static string ToSqlOperator(string operatorType)
		{
			var op = (operatorType ?? string.Empty).Trim();
			switch (op.ToUpperInvariant())
			{
				case "=":
				case "<>":
				case "!=":
				case "<":
				case ">":
				case "<=":
				case ">=":
				// "!<" and "!>" are included as the not-less-than and not-greater-than comparisons
				// that SQL Server accepts.
				case "!<":
				case "!>":
				case "LIKE":
				case "NOT LIKE":
					return op;
			}
			throw new ArgumentException("Unsupported comparison operator.", "operatorType");
		}


		/// <summary>
		/// Builds a new list in the same order, with each entity passed through LoadObject, so
		/// callers never receive the list that the reader loop filled.
		/// </summary>
		private static List<NorlaVio.BusinessEntities.Task> LoadObjects(List<NorlaVio.BusinessEntities.Task> tasks)
		{
            var tmp = new List<NorlaVio.BusinessEntities.Task>();

            foreach (var task in tasks)
			{
                tmp.Add(LoadObject(task));
			}

			return tmp;
		}	
		
		
		#endregion
		

		
	}

}
