/*
 * Reads and writes rows of the JobResponses table as JobResponse objects through the ADO.NET
 * interfaces. Every public method takes a fresh connection from DataConnection, builds SQL text
 * from the static column-name fields, binds values through AddParameter and disposes the
 * connection when it returns. Rows become objects in ToObject, and each selected object then
 * passes through LoadObject, either directly or via LoadObjects. The only state shared between
 * calls is the set of static table and column names.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class JobResponses : DataAccessObject
    {
		#region Data Members

        /// <summary>
        /// These names are used both in the SQL text and as reader column keys in ToObject, so
        /// renaming one changes the queries and the mapping together.
        /// </summary>
        private static string _tableName = "JobResponses";
        private static string _ID = "ID";
        private static string _ResponseName = "ResponseName";
        private static string _ResponseDuration = "ResponseDuration";
        private static string _ResponseTag = "ResponseTag";

		#endregion

		#region Select Methods

        /// <summary>
        /// Returns every row in the order the database reads them, with no ORDER BY; an empty table
        /// gives an empty list, not null.
        /// </summary>
        public static List<JobResponse> SelectAll()
        {
            List<JobResponse> jobresponses = new List<JobResponse>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponses.Add(ToObject(reader));
                }
            }
            // The list is passed on only after the using block has closed the connection, so
            // LoadObject works on objects that are already fully read.
            return LoadObjects(jobresponses);
        }

        /// <summary>
        /// Returns null when no row matches; if several rows matched, the loop keeps only the last
        /// one read.
        /// </summary>
        public static JobResponse SelectById(int id)
        {
			JobResponse jobresponse = new JobResponse();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponse = ToObject(reader);
                }
            }
			// The "not found" check depends on a newly constructed JobResponse having an ID of
			// zero or less, so a stored row whose ID is zero or negative is also reported as null.
			if (jobresponse.ID > 0)
			{
				return LoadObject(jobresponse);
			}
			return null;
        }

        public static List<JobResponse> SelectBy(Constants.JobResponseFields fieldName, object value)
        {
            List<JobResponse> jobresponses = new List<JobResponse>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponses.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobresponses);
        }

        /// <summary>
        /// The operator text is inserted into the SQL as returned by CheckOperator, while the
        /// compared value stays a bound parameter.
        /// </summary>
        public static List<JobResponse> SelectBy(Constants.JobResponseFields fieldName, string operatorType, object value)
        {
            List<JobResponse> jobresponses = new List<JobResponse>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponses.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobresponses);
        }

        /// <summary>
        /// ORDER BY without a direction sorts the results in ascending order of sortField.
        /// </summary>
        public static List<JobResponse> SelectBy(Constants.JobResponseFields fieldName, object value, Constants.JobResponseFields sortField)
        {
            List<JobResponse> jobresponses = new List<JobResponse>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponses.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobresponses);
        }

        /// <summary>
        /// Combines the filter with a custom operator and the ascending sort on sortField; the
        /// result is empty, not null, when nothing matches.
        /// </summary>
        public static List<JobResponse> SelectBy(Constants.JobResponseFields fieldName, string operatorType, object value, Constants.JobResponseFields sortField)
        {
            List<JobResponse> jobresponses = new List<JobResponse>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    jobresponses.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobresponses);
        }
		#endregion

		#region Modify Methods

        /// <summary>
        /// The ID column is left out of the INSERT, so the database generates it, and
        /// SCOPE_IDENTITY then returns that new value to the caller through the ID output
        /// parameter.
        /// </summary>
        public static bool Insert(ref JobResponse jobresponse)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY reports the identity created in this batch's own scope, so
                // identities created by triggers on the table do not replace it.
                string sql = "INSERT INTO " + _tableName + " (" + _ResponseName + ", " + _ResponseDuration + ", " + _ResponseTag + ") VALUES (@ResponseName, @ResponseDuration, @ResponseTag) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ResponseName", jobresponse.ResponseName);
                AddParameter(command, "ResponseDuration", jobresponse.ResponseDuration);
                AddParameter(command, "ResponseTag", jobresponse.ResponseTag);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter object is captured before execution because its Value is only
                // filled in after ExecuteNonQuery completes.
                IDataParameter output = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // The new key is written back into the caller's object, which is why the entity is
                // passed by ref.
                jobresponse.ID = (int)output.Value;
            }
            // True when the INSERT reports at least one affected row.
            return result > 0;
        }

        /// <summary>
        /// Overwrites all three data columns with the object's values, nulls included; it returns
        /// false when no row has that ID, because zero rows are affected.
        /// </summary>
        public static bool Update(JobResponse jobresponse)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _ResponseName + "=@ResponseName, " + _ResponseDuration + "=@ResponseDuration, " + _ResponseTag + "=@ResponseTag WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", jobresponse.ID);
                AddParameter(command, "ResponseName", jobresponse.ResponseName);
                AddParameter(command, "ResponseDuration", jobresponse.ResponseDuration);
                AddParameter(command, "ResponseTag", jobresponse.ResponseTag);
                 connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Only the object's ID selects the row; its other properties are ignored.
        /// </summary>
        public static bool Delete(JobResponse jobresponse)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", jobresponse.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

		#endregion

		#region Utility Methods

        /// <summary>
        /// Maps the current reader row. ID is parsed without a DBNull check, so that column must
        /// hold a value, while each null data column leaves its property at the value JobResponse
        /// gives it by default.
        /// </summary>
        private static JobResponse ToObject(IDataReader reader)
        {
			 JobResponse jobresponse = new JobResponse();
			jobresponse.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ResponseName] != DBNull.Value)
			{
				jobresponse.ResponseName = reader[_ResponseName].ToString();
			}
			if (reader[_ResponseDuration] != DBNull.Value)
			{
				// The decimal goes through a string and back with the current culture both ways,
				// so a value of 2.5 comes back as 2.5.
				jobresponse.ResponseDuration = decimal.Parse(reader[_ResponseDuration].ToString());
			}
			if (reader[_ResponseTag] != DBNull.Value)
			{
				jobresponse.ResponseTag = reader[_ResponseTag].ToString();
			}
            return jobresponse;
        }

        /// <summary>
        /// Returns its argument unchanged; every object from the select methods passes through here
        /// before being returned.
        /// </summary>
        private static JobResponse LoadObject(JobResponse jobresponse)
        {
            return jobresponse;
        }

        /// <summary>
        /// Builds a new list in the same order, with one LoadObject result per input item.
        /// </summary>
        private static List<JobResponse> LoadObjects(List<JobResponse> jobresponses)
        {
			List<JobResponse> jobresponsesResult = new List<JobResponse>();
			foreach (JobResponse jobresponse in jobresponses)
			{
				jobresponsesResult.Add(LoadObject(jobresponse));
			}
			return jobresponsesResult;
        }

		#endregion
    }
}
