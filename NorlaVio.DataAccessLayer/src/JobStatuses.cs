/*
 * Reads and writes rows of the JobStatuses table as BusinessEntities.JobStatuses objects, which
 * carry a status code and label, active and open-list flags, an escalation target and time, and
 * display colours and font. Each public method opens a connection from DataConnection in a using
 * block, builds SQL from the column-name fields, binds values with AddParameter and executes it.
 * Rows are mapped by ToObject, which skips NULL columns, and results pass through LoadObject or
 * LoadObjects. Unlike JobSources, the caller supplies the ID on insert, and ID is part of the
 * UPDATE SET list.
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
    /// This class has the same name as the entity type, so the entity is always written as
    /// BusinessEntities.JobStatuses here, while an unqualified JobStatuses.ToObject refers to this
    /// class.
    /// </summary>
    public class JobStatuses : DataAccessObject
    {        
        /// <summary>
        /// Concatenated into every statement, so it must be the exact table name.
        /// </summary>
        private static string _tableName = "JobStatuses";

        /// <summary>
        /// Each name is used in the SQL text and as a reader indexer in ToObject, so a column
        /// renamed in the table must be renamed here too.
        /// </summary>
        private static string _ID = "ID";
        private static string _StatusCode = "StatusCode";
        private static string _JobStatus = "JobStatus";
        private static string _IsActive = "IsActive";
        private static string _OpenJobsList = "OpenJobsList";
        private static string _EscalateTo = "EscalateTo";
        private static string _EscalateTime = "EscalateTime";
        private static string _BackColor1 = "BackColor1";
        private static string _BackColor2 = "BackColor2";
        private static string _ForeColor = "ForeColor";
        private static string _Font = "Font";
        private static string _FontStyle = "FontStyle";

        /// <summary>
        /// Returns every status row in a new list; an empty table gives an empty list.
        /// </summary>
        public static List<BusinessEntities.JobStatuses> SelectAll()
        {
            List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM "+_tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobstatus.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobstatus);
        }

        /// <summary>
        /// Returns the row with the given ID, or null; if no row is read, the freshly constructed
        /// entity reaches the ID test below.
        /// </summary>
        public static BusinessEntities.JobStatuses SelectById(int id)
        {
            BusinessEntities.JobStatuses jobstatus = new BusinessEntities.JobStatuses();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobstatus = ToObject(reader);
                }
            }
            // Only a positive ID counts as found, so a stored row with ID 0 or less comes back as
            // null.
            if (jobstatus.ID > 0)
            {
                return LoadObject(jobstatus);
            }
            return null;
        }

        /// <summary>
        /// Looks up a row by StatusCode. If several rows share the code, the last one read is
        /// returned; with none, the ID test yields null.
        /// </summary>
        public static BusinessEntities.JobStatuses SelectByCode(string code)
        {
            BusinessEntities.JobStatuses jobstatus = new BusinessEntities.JobStatuses();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@StatusCode", _tableName, _StatusCode);
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "StatusCode", code);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobstatus = ToObject(reader);
                }
            }
            if (jobstatus.ID > 0)
            {
                return LoadObject(jobstatus);
            }
            return null;
        }

        /// <summary>
        /// The enum member name becomes the column in the WHERE clause, and only the value is sent
        /// as a parameter.
        /// </summary>
        public static List<BusinessEntities.JobStatuses> SelectBy(Constants.JobStatusesFields fieldName, object value)
        {
            List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();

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
                    jobstatus.Add(JobStatuses.ToObject(reader));
                }
            }
            return LoadObjects(jobstatus);
        }

        public static List<BusinessEntities.JobStatuses> SelectBy(Constants.JobStatusesFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();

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
                    jobstatus.Add(JobStatuses.ToObject(reader));
                }
            }
            return LoadObjects(jobstatus);
        }

        /// <summary>
        /// Sorts on the column named by sortField, ascending by default because no direction is
        /// given.
        /// </summary>
        public static List<BusinessEntities.JobStatuses> SelectBy(Constants.JobStatusesFields fieldName, object value, Constants.JobStatusesFields sortField)
        {
            List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();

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
                    jobstatus.Add(ToObject(reader));
                }
            }
            return LoadObjects(jobstatus);
        }

        /// <summary>
        /// Combines the CheckOperator comparison with the ORDER BY on sortField.
        /// </summary>
        public static List<BusinessEntities.JobStatuses> SelectBy(Constants.JobStatusesFields fieldName, string operatorType, object value, Constants.JobStatusesFields sortField)
        {
            List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();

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
                    jobstatus.Add(JobStatuses.ToObject(reader));
                }
            }
            return LoadObjects(jobstatus);
        }

        /// <summary>
        /// Inserts all twelve columns, including ID, from the entity, so the caller must provide an
        /// ID the table does not already hold.
        /// </summary>
        public static bool Insert(ref BusinessEntities.JobStatuses jobstatu)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "INSERT INTO "+_tableName+" (" + _ID + ", " + _StatusCode + ", " + _JobStatus + ", " + _IsActive + ", " + _OpenJobsList + ", " + _EscalateTo + ", " + _EscalateTime + ", " + _BackColor1 + ", " + _BackColor2 + ", " + _ForeColor + ", " + _Font + ", " + _FontStyle + ") VALUES (" + "@ID, @StatusCode, @JobStatus, @IsActive, @OpenJobsList, @EscalateTo, @EscalateTime, @BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle) " + ";";
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", jobstatu.ID);
                AddParameter(cmd, "StatusCode", jobstatu.StatusCode);
                AddParameter(cmd, "JobStatus", jobstatu.JobStatus);
                AddParameter(cmd, "IsActive", jobstatu.IsActive);   
                AddParameter(cmd, "OpenJobsList", jobstatu.OpenJobsList);
                AddParameter(cmd, "EscalateTo", jobstatu.EscalateTo);
                AddParameter(cmd, "EscalateTime", jobstatu.EscalateTime);
                AddParameter(cmd, "BackColor1", jobstatu.BackColor1);
                AddParameter(cmd, "BackColor2", jobstatu.BackColor2);
                AddParameter(cmd, "ForeColor", jobstatu.ForeColor);   
                AddParameter(cmd, "Font", jobstatu.Font);
                AddParameter(cmd, "FontStyle", jobstatu.FontStyle);
                // The statement never assigns @ID, so reading it back after ExecuteNonQuery gives
                // the value bound from jobstatu.ID, and the (int) cast needs that value to be a
                // boxed int.
                IDataParameter parameterID = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
                jobstatu.ID = (int)parameterID.Value;

            }
            return recordsAffected > 0;
        }

        /// <summary>
        /// Overwrites every column of the row with a matching ID with the entity's current property
        /// values; ID is set to the same value it is matched on.
        /// </summary>
        public static bool Update(BusinessEntities.JobStatuses jobstatus)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = "UPDATE "+_tableName+" SET " + _ID + "=@ID, " + _StatusCode + "=@StatusCode, " + _JobStatus + "=@JobStatus, " + _IsActive + "=@IsActive, " + _OpenJobsList + "=@OpenJobsList, " + _EscalateTo + "=@EscalateTo, " + _EscalateTime + "=@EscalateTime, " + _BackColor1 + "=@BackColor1, " + _BackColor2 + "=@BackColor2, " + _ForeColor + "=@ForeColor, " + _Font + "=@Font, " + _FontStyle + "=@FontStyle WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", jobstatus.ID);
                AddParameter(cmd, "StatusCode", jobstatus.StatusCode);
                AddParameter(cmd, "JobStatus", jobstatus.JobStatus);
                AddParameter(cmd, "IsActive", jobstatus.IsActive);
                AddParameter(cmd, "OpenJobsList", jobstatus.OpenJobsList);
                AddParameter(cmd, "EscalateTo", jobstatus.EscalateTo);
                AddParameter(cmd, "EscalateTime", jobstatus.EscalateTime);
                AddParameter(cmd, "BackColor1", jobstatus.BackColor1);
                AddParameter(cmd, "BackColor2", jobstatus.BackColor2);
                AddParameter(cmd, "ForeColor", jobstatus.ForeColor);
                AddParameter(cmd, "Font", jobstatus.Font);
                AddParameter(cmd, "FontStyle", jobstatus.FontStyle);
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
            }
            return recordsAffected > 0;
        }

        /// <summary>
        /// Only jobstatu.ID is used to find the row; returns false when no row has it.
        /// </summary>
        public static bool Delete(BusinessEntities.JobStatuses jobstatu)
        {
            int recordsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the command object and set its properties
                string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlText);
                AddParameter(cmd, "ID", jobstatu.ID);
                connection.Open();
                recordsAffected = cmd.ExecuteNonQuery();
            }
            return recordsAffected > 0;
        }

        // Utility methods

        /*
         * ToObject populates and returns a JobStatuses object from
         * the reader parameter
         */

        private static BusinessEntities.JobStatuses ToObject(IDataReader reader)
        {
            BusinessEntities.JobStatuses jobstatu =  new BusinessEntities.JobStatuses();
            // ID must not be NULL: DBNull turns into an empty string through ToString, and
            // int.Parse would throw FormatException.
            jobstatu.ID = int.Parse(reader[_ID].ToString());
            // Each NULL column is skipped, so its property keeps the value the entity constructor
            // gave it.
            if (reader[_StatusCode] != System.DBNull.Value)
            {
               jobstatu.StatusCode = reader[_StatusCode].ToString();
            }
            if (reader[_JobStatus] != System.DBNull.Value)
            {
               jobstatu.JobStatus = reader[_JobStatus].ToString();
            }
            if (reader[_IsActive] != System.DBNull.Value)
            {
               // bool.Parse accepts only the text True or False, in any case. A boolean column
               // value gives that text, but a numeric 1 or 0 would throw FormatException.
               jobstatu.IsActive = bool.Parse(reader[_IsActive].ToString());
            }
            if (reader[_OpenJobsList] != System.DBNull.Value)
            {
               jobstatu.OpenJobsList = bool.Parse(reader[_OpenJobsList].ToString());
            }
            if (reader[_EscalateTo] != System.DBNull.Value)
            {
               // The column's text must parse as an int, so a fraction or a value outside the int
               // range throws.
               jobstatu.EscalateTo = int.Parse(reader[_EscalateTo].ToString());
            }
            if (reader[_EscalateTime] != System.DBNull.Value)
            {
               jobstatu.EscalateTime = int.Parse(reader[_EscalateTime].ToString());
            }
            if (reader[_BackColor1] != System.DBNull.Value)
            {
               // Colours and font settings are copied as the database text; nothing here converts
               // them into display types.
               jobstatu.BackColor1 = reader[_BackColor1].ToString();
            }
            if (reader[_BackColor2] != System.DBNull.Value)
            {
               jobstatu.BackColor2 = reader[_BackColor2].ToString();
            }
            if (reader[_ForeColor] != System.DBNull.Value)
            {
               jobstatu.ForeColor = reader[_ForeColor].ToString();
            }
            if (reader[_Font] != System.DBNull.Value)
            {
               jobstatu.Font = reader[_Font].ToString();
            }
            if (reader[_FontStyle] != System.DBNull.Value)
            {
               jobstatu.FontStyle = reader[_FontStyle].ToString();
            }
            return jobstatu;
        }

        private static BusinessEntities.JobStatuses LoadObject(BusinessEntities.JobStatuses jobstatu)
        {
            return jobstatu;
        }

        /// <summary>
        /// Returns a new list of the same instances, each passed through LoadObject, which returns
        /// its argument unchanged; the input list is left as it was.
        /// </summary>
        private static List<BusinessEntities.JobStatuses> LoadObjects(List<BusinessEntities.JobStatuses> jobstatus)
        {
            List<BusinessEntities.JobStatuses> localJobStatuses = new List<BusinessEntities.JobStatuses>();
            foreach (BusinessEntities.JobStatuses jobstatu in jobstatus)
            {
                localJobStatuses.Add(LoadObject(jobstatu));
            }
            return localJobStatuses; 
        }

    }

}
