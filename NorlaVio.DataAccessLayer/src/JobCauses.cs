using System.Collections.Generic;
using System.Data;
using BusinessEntities = NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Represents a <see cref="JobCauses"/> entity.
	/// </summary>
	public class JobCauses : DataAccessObject
	{
		#region Constants
		/// <summary>
		/// The table and column names below are used both to build the SQL text and to look up
		/// reader columns.
		/// </summary>
		private static string _tableName = "JobCauses";

		private static string _ID = "ID";
		private static string _CauseCode = "CauseCode";
		private static string _Description = "Description";
		#endregion

		/// <summary>
		/// Retrieves all <see cref="JobCauses"/> from the connection source.
		/// </summary>
		public static List<BusinessEntities.JobCauses> SelectAll()
		{
			var results = new List<BusinessEntities.JobCauses>();
			using (var connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				var command = DataConnection.Command(connection, sql);
				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a <see cref="JobCause"/> from the connection source.
		/// </summary>
		/// <param name="id">The id of the JobCause.</param>
		/// <returns>A <see cref="JobCause"/>.</returns>
		public static BusinessEntities.JobCauses SelectById(int id)
		{
			var jobcauses = new BusinessEntities.JobCauses();

			using (var connection = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", id);

				connection.Open();
				var reader = command.ExecuteReader();
				// If several rows matched, the last row read is kept.
				while (reader.Read())
				{
					jobcauses = ToObject(reader);
				}
			}
			// Returns null when no row was read, provided a new entity's ID is zero or less. A
			// stored ID of zero or less also gives null.
			return jobcauses.ID > 0 ? LoadObject(jobcauses) : (BusinessEntities.JobCauses)null;
		}

		/// <summary>
		/// Retrieves a list of <see cref="JobCause"/> from the connection source.
		/// </summary>
		/// <returns>A List of <see cref="JobCause"/>.</returns>
		public static List<BusinessEntities.JobCauses> SelectBy(Constants.JobCauseFields fieldName, object value)
		{
			var results = new List<BusinessEntities.JobCauses>();
			using (var connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="JobCause"/> from the connection source using a comparison operator.
		/// </summary>
		/// <returns>A List of <see cref="JobCause"/>.</returns>
		public static List<BusinessEntities.JobCauses> SelectBy(Constants.JobCauseFields fieldName, string operatorType, object value)
		{
			var results = new List<BusinessEntities.JobCauses>();
			using (var connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="JobCause"/> from the connection source.
		/// </summary>
		/// <returns>A List of <see cref="JobCause"/>.</returns>
		public static List<BusinessEntities.JobCauses> SelectBy(Constants.JobCauseFields fieldName, object value, Constants.JobCauseFields sortField)
		{
			var results = new List<BusinessEntities.JobCauses>();
			using (var connection = DataConnection.Connection())
			{
				// The sort column is the enum member name as well.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="JobCause"/> from the connection source using a comparison operator.
		/// </summary>
		/// <returns>A List of <see cref="JobCause"/>.</returns>
		public static List<BusinessEntities.JobCauses> SelectBy(Constants.JobCauseFields fieldName, string operatorType, object value, Constants.JobCauseFields sortField)
		{
			var results = new List<BusinessEntities.JobCauses>();
			using (var connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Inserts a <see cref="JobCause"/> into the connection source.
		/// </summary>
		/// <param name="jobcause">The <see cref="JobCause"/> to insert.</param>
		public static bool Insert(ref BusinessEntities.JobCauses jobcause)
		{
			int rowsAffected = 0;
			using (var connection = DataConnection.Connection())
			{
				// The Description column is bound to a parameter named @JobCause, so that name
				// must stay the same in the SQL and in AddParameter. SCOPE_IDENTITY returns only
				// the identity from this statement's scope.
				string sql = "INSERT INTO " + _tableName + " (" + _CauseCode + ", " + _Description + ") VALUES (@CauseCode, @JobCause) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "CauseCode", jobcause.CauseCode);
				AddParameter(command, "JobCause", jobcause.Description);

				// This output parameter returns the new identity as an Int32.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				var outputIDParameter = (IDataParameter)command.Parameters["ID"];

				connection.Open();
				rowsAffected = command.ExecuteNonQuery();

				// The ID is set only after the insert has run without throwing.
				jobcause.ID = (int)outputIDParameter.Value;
			}

			return rowsAffected > 0;
		}

		/// <summary>
		/// Updates a <see cref="JobCause"/> in the connection source.
		/// </summary>
		/// <param name="jobcause">The <see cref="JobCause"/> to update.</param>
		public static bool Update(BusinessEntities.JobCauses jobcause)
		{
			int rowsAffected = 0;
			using (var connection = DataConnection.Connection())
			{
				// Both columns are overwritten from the entity. @JobCause again feeds the
				// Description column.
				string sql = "UPDATE " + _tableName + " SET " + _CauseCode + "=@CauseCode, " + _Description + "=@JobCause WHERE " + _ID + "=@ID";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", jobcause.ID);
				AddParameter(command, "CauseCode", jobcause.CauseCode);
				AddParameter(command, "JobCause", jobcause.Description);

				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}

			// False when no row has this ID.
			return rowsAffected > 0;
		}

		/// <summary>
		/// Deletes by ID only. Returns false when no row has this ID.
		/// </summary>
		public static bool Delete(BusinessEntities.JobCauses jobcause)
		{
			int rowsAffected = 0;

			using (var connection = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", jobcause.ID);
				connection.Open(); rowsAffected = command.ExecuteNonQuery();
			}

			return rowsAffected > 0;
		}
		#region Helper Methods
		/// <summary>
		/// Creates a <see cref="JobCause"/> from an <see cref="IDataReader"/>.
		/// </summary>
		/// <param name="reader">The reader.</param>
		/// <returns>A <see cref="JobCause"/>.</returns>
		private static BusinessEntities.JobCauses ToObject(IDataReader reader)
		{
			var jobcause = new BusinessEntities.JobCauses();
			// ID is parsed without a DBNull check, so the ID column must be non-null. A null
			// CauseCode or Description leaves that property at its default.
			jobcause.ID = int.Parse(reader[_ID].ToString());
			if (reader[_CauseCode] != System.DBNull.Value)
			{
				jobcause.CauseCode = reader[_CauseCode].ToString();
			}
			if (reader[_Description] != System.DBNull.Value)
			{
				jobcause.Description = reader[_Description].ToString();
			}
			return jobcause;
		}

		/// <summary>
		/// Loads a <see cref="JobCause"/> with its child objects.
		/// </summary>
		/// <param name="jobcause">The JobCause to load.</param>
		private static BusinessEntities.JobCauses LoadObject(BusinessEntities.JobCauses jobcause)
		{
			// Returns the same instance unchanged.
			return jobcause;
		}

		/// <summary>
		/// Loads a list of <see cref="JobCause"/> with their child objects.
		/// </summary>
		/// <param name="jobcauses">The list of JobCauses to load.</param>
		private static List<BusinessEntities.JobCauses> LoadObjects(List<BusinessEntities.JobCauses> jobcauses)
		{
			// Builds a new list of the same instances in the same order. An empty input gives an
			// empty list.
			List<BusinessEntities.JobCauses> returnJobCauses = new List<BusinessEntities.JobCauses>();
			foreach (BusinessEntities.JobCauses jobcause in jobcauses)
			{
				returnJobCauses.Add(LoadObject(jobcause));
			}
			return returnJobCauses;
		}
		#endregion
	}
}
