/*
 * Maps rows of the JobSources table to JobSource entities and back, with one static method for
 * each read or write. Every method opens its own connection from DataConnection inside a using
 * block, builds SQL text from the table and column names held in the static fields, binds values
 * through AddParameter and runs the command, so the connection is released when the block ends.
 * Read paths copy each row through ToObject and pass the results through LoadObject or LoadObjects
 * before returning them. Insert takes the entity by ref so the ID the database generates can be
 * written back into it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds no instance state: every member is static, and each call stands alone with its own
    /// connection.
    /// </summary>
    public class JobSources : DataAccessObject
    {

        /// <summary>
        /// Concatenated into every statement, so it must be the exact table name.
        /// </summary>
        private static string _tableName = "JobSources";

        /// <summary>
        /// These column names are used in the SQL text and as reader indexers in ToObject, so
        /// renaming one changes both.
        /// </summary>
        private static string _ID = "ID";
        private static string _Description = "Description";

        /// <summary>
        /// Returns every row in a new list; an empty table gives an empty list, not null.
        /// </summary>
        public static List<JobSource> SelectAll()
        {
            List<JobSource> jobsources = new List<JobSource>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobsources.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobsources);
        }

        /// <summary>
        /// Returns the row with the given ID, or null when nothing qualifies.
        /// </summary>
        public static JobSource SelectById(int id)
        {
            JobSource jobsource = new JobSource();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows matched, the last one read would win; with none, jobsource stays
                // the instance created above.
                while (reader.Read())
                {
                    jobsource = ToObject(reader);
                }
            }
            // A positive ID is the found test, so a row stored with ID 0 or below is also reported
            // as null.
            if (jobsource.ID > 0)
            {
                return LoadObject(jobsource);
            }
            return null;
        }

        public static List<JobSource> SelectBy(Constants.JobSourceFields fieldName, object value)
        {
            List<JobSource> jobsources = new List<JobSource>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "SELECT * FROM " +_tableName+ " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobsources.Add(JobSources.ToObject(reader));
                }
            }
            return LoadObjects(jobsources);
        }

        public static List<JobSource> SelectBy(Constants.JobSourceFields fieldName, string operatorType, object value)
        {
            List<JobSource> jobsources = new List<JobSource>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "SELECT * FROM " +_tableName+ " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobsources.Add(JobSources.ToObject(reader));
                }
            }
            return LoadObjects(jobsources);
        }

        /// <summary>
        /// Adds ORDER BY with the sortField member name as the column; with no direction given, SQL
        /// sorts ascending.
        /// </summary>
        public static List<JobSource> SelectBy(Constants.JobSourceFields fieldName, object value, Constants.JobSourceFields sortField)
        {
            List<JobSource> jobsources = new List<JobSource>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "SELECT * FROM " +_tableName+ " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobsources.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobsources);
        }

        /// <summary>
        /// Combines the operator from CheckOperator with the ORDER BY column from sortField.
        /// </summary>
        public static List<JobSource> SelectBy(Constants.JobSourceFields fieldName, string operatorType, object value, Constants.JobSourceFields sortField)
        {
            List<JobSource> jobsources = new List<JobSource>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "SELECT * FROM " +_tableName+ " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobsources.Add(JobSources.ToObject(reader));
                }
            }
            return LoadObjects(jobsources);
        }

        public static bool Insert(ref JobSource jobsource)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "INSERT INTO "+_tableName+" (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "Description", jobsource.Description);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter parameterID = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
                // Output parameters are filled only after the command runs, so the read must
                // follow ExecuteNonQuery; the caller's entity then carries its new ID.
                jobsource.ID = (int)parameterID.Value;
            }
            // True when the INSERT added a row; the SET statement changes no rows and adds nothing
            // to the count.
            return recordsAffected > 0;
        }

        /// <summary>
        /// Rewrites Description on the row whose ID matches jobsource.ID; returns false when no row
        /// has that ID.
        /// </summary>
        public static bool Update(JobSource jobsource)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "UPDATE "+_tableName+" SET " + _Description + "=@Description WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection,sqlText);
                AddParameter(cmd, "ID", jobsource.ID);
                AddParameter(cmd, "Description", jobsource.Description);
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
            }
            return recordsAffected > 0;
        }

        /// <summary>
        /// Only jobsource.ID is used; the other properties are ignored.
        /// </summary>
        public static bool Delete(JobSource jobsource)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", jobsource.ID);
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
            }
            return recordsAffected > 0;
        }

        // Utility methods

        /*
         * ToObject populates and returns a JobSource object from
         * the reader parameter
         */

        private static JobSource ToObject(IDataReader reader)
        {
            JobSource jobsource = new JobSource();
            // ID is required: a NULL ID would turn into an empty string through ToString, and
            // int.Parse would throw FormatException.
            jobsource.ID = int.Parse(reader[_ID].ToString());
            // A NULL Description leaves the property at whatever the JobSource constructor set.
            if (reader[_Description] != System.DBNull.Value)
            {
               jobsource.Description = reader[_Description].ToString();
            }
            return jobsource;
        }

        private static JobSource LoadObject(JobSource jobsource)
        {
            return jobsource;
        }

        /// <summary>
        /// Builds a new list of the same instances, each passed through LoadObject, which returns
        /// its argument unchanged; the caller's list is not modified.
        /// </summary>
        private static List<JobSource> LoadObjects(List<JobSource> jobsources)
        {
            List<JobSource> localJobSources = new List<JobSource>();
            foreach (JobSource jobsource in jobsources)
            {
                localJobSources.Add(LoadObject(jobsource));
            }
            return localJobSources; 
        }
    }
}
