/*
 * Reads and writes rows of the Crews table as Crew objects, following the same pattern as the
 * courier access class: one statement per call on a connection opened and disposed inside that
 * call. Rows are built by ToObject and passed through LoadObjects or LoadObject. Filter and sort
 * columns come from CrewFields names, while Insert and Update bind the Name column through a
 * parameter called "Crew". Supervisor and CrewType are read as integers.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class Crews : DataAccessObject
	{
		/// <summary>
		/// Table and column names used to build statements and to read columns by name in ToObject.
		/// </summary>
		private static string _tableName = "Crews";
		private static string _ID = "ID";
		private static string _Name = "Name";
        private static string _Supervisor = "Supervisor";
        private static string _CrewType = "CrewType";

		/// <summary>
		/// Returns every crew row; an empty table gives an empty list.
		/// </summary>
		public static List<Crew> SelectAll()
		{
			List<Crew> crews = new List<Crew>();

            using (IDbConnection connection = DataConnection.Connection())
            {
            	string query = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, query);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                Crew crew = ToObject(reader);
                crews.Add(crew);
                }
				
			}

			return LoadObjects(crews);
		}
		
		/// <summary>
		/// Returns the crew whose ID matches, or null when the ID read back is not positive, which
		/// includes the no-row case if a new Crew() has no positive ID.
		/// </summary>
		public static Crew SelectById(int id)
		{
			Crew crew = new Crew();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// With several matching rows the last one read is kept.
				while (reader.Read())
				{
					crew = ToObject(reader);
				}

			}


			if (crew.ID > 0)
			{
				return LoadObject(crew);
			}

			return null;
		}

		public static List<Crew> SelectBy(Constants.CrewFields fieldName, object value)
		{
			List<Crew> crews = new List<Crew>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Crew crew = ToObject(reader);
					crews.Add(crew);
				}
				
			}

			return LoadObjects(crews);
		}

		public static List<Crew> SelectBy(Constants.CrewFields fieldName, string operatorType, object value)
		{
			List<Crew> crews = new List<Crew>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Crew crew = ToObject(reader);
					crews.Add(crew);
				}
				
			}

			return LoadObjects(crews);
		}
		
		/// <summary>
		/// Equality filter, ordered ascending by the sortField column.
		/// </summary>
		public static List<Crew> SelectBy(Constants.CrewFields fieldName, object value, Constants.CrewFields sortField)
		{
			List<Crew> crews = new List<Crew>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Crew crew = ToObject(reader);
					crews.Add(crew);
				}
				
			}

			return LoadObjects(crews);
		}
		
		/// <summary>
		/// Operator filter plus ascending ORDER BY on sortField.
		/// </summary>
		public static List<Crew> SelectBy(Constants.CrewFields fieldName, string operatorType, object value, Constants.CrewFields sortField)
		{
			List<Crew> crews = new List<Crew>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Crew crew = ToObject(reader);
					crews.Add(crew);
				}
				
			}

			return LoadObjects(crews);
		}

		/// <summary>
		/// Takes the crew by ref so the caller's variable receives the new ID from
		/// SCOPE_IDENTITY(). Returns true when the INSERT affected a row.
		/// </summary>
		public static bool Insert(ref Crew crew)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
				// Build a parameterized SQL string and receive back the new id
                string query = "INSERT INTO " + _tableName + " ("
                    + _Name + ", "
                    + _Supervisor + ", "
                    + _CrewType + ") VALUES (@Crew, @Supervisor, @CrewType) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);
                // The name "Crew" must match the @Crew placeholder, since the Name column is not
                // bound by its own field name.
                AddParameter(command, "Crew", crew.Name);
                AddParameter(command, Constants.CrewFields.Supervisor.ToString(), crew.Supervisor);
                AddParameter(command, Constants.CrewFields.CrewType.ToString(), crew.CrewType);
                AddParameter(command, Constants.CrewFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);

                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];

				connection.Open();

                result = command.ExecuteNonQuery();

                // Read only after execution, when the output parameter has been filled.
                crew.ID = (int)idParameter.Value;
            }

			return result > 0;
		}

		/// <summary>
		/// Overwrites Name, Supervisor and CrewType of the row with crew.ID. Returns false when no
		/// row matched.
		/// </summary>
		public static bool Update(Crew crew)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
			string query = "UPDATE " + _tableName + " SET "
                + _Name + "=@Crew, "
                + _Supervisor + "=@Supervisor, "
                + _CrewType + "=@CrewType WHERE "
                + _ID + "=@ID";

			IDbCommand command = DataConnection.Command(connection, query);
			AddParameter(command, Constants.CrewFields.ID.ToString(), crew.ID);
			// Binds Name under "Crew" to match @Crew in the SET clause.
			AddParameter(command, "Crew", crew.Name);
			AddParameter(command, Constants.CrewFields.Supervisor.ToString(), crew.Supervisor);
			AddParameter(command, Constants.CrewFields.CrewType.ToString(), crew.CrewType);

			connection.Open();

            result = command.ExecuteNonQuery();
            }

			return result > 0;
		}

		/// <summary>
		/// Deletes by crew.ID alone; returns false when no row had that ID.
		/// </summary>
		public static bool Delete(Crew crew)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
			string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
			IDbCommand command = DataConnection.Command(connection, query);
			AddParameter(command, "ID", crew.ID);

			connection.Open();

			result = command.ExecuteNonQuery();
            }

			return result > 0;
		}

		/// <summary>
		/// Builds a Crew from the current row. ID, Supervisor and CrewType are parsed from their
		/// string form: a stored 7 becomes "7" and then 7, and text that is not an integer throws
		/// FormatException. NULL Name, Supervisor or CrewType columns leave those properties at
		/// their defaults.
		/// </summary>
		private static Crew ToObject(IDataReader reader)
		{
			Crew crew = new Crew();
            crew.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Name] != DBNull.Value)
                crew.Name = reader[_Name].ToString();
            if (reader[_Supervisor] != DBNull.Value)
                crew.Supervisor = int.Parse(reader[_Supervisor].ToString());
            if (reader[_CrewType] != DBNull.Value)
                crew.CrewType = int.Parse(reader[_CrewType].ToString());

			return crew;
		}

		/// <summary>
		/// Returns its argument unchanged; each crew read passes through here.
		/// </summary>
		private static Crew LoadObject(Crew crew)
		{
			return crew;
		}

		/// <summary>
		/// Copies the crews into a new list in the same order via LoadObject.
		/// </summary>
		private static List<Crew> LoadObjects(List<Crew> crews)
		{
			List<Crew> loadedCrews = new List<Crew>();

			foreach (Crew crew in crews)
			{
				loadedCrews.Add(LoadObject(crew));
			}

			return loadedCrews;
		}
	}
}
