using System;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using System.Collections.Generic;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Provides Data Access Layer support for JobTypes
    /// </summary>
    public class JobTypes : DataAccessObject
    {
        #region Fields
        /// <summary>
        /// Table and column names used both to build every SQL statement here and to index reader
        /// columns in ToObject, so changing a value here changes the SQL text and which reader
        /// column is read.
        /// </summary>
        private static string _tableName = "JobTypes";
        private static string _ID = "ID";
        private static string _TypeCode = "TypeCode";
        private static string _Description = "Description";
        private static string _IsActive = "IsActive";
        private static string _Timed = "Timed";
        private static string _Rate = "Rate";
        private static string _GLAccount = "GLAccount";
        private static string _AIForm1 = "AIForm1";
        private static string _AIForm2 = "AIForm2";
        private static string _AverageDuration = "AverageDuration";
        private static string _FillAIFormWithInspectionIssues = "FillAIFormWithInspectionIssues";
        /// <summary>
        /// The field name ends in a lowercase j, but the value it holds, and the matching SQL
        /// parameter name, spell AutoRaiseNewJob.
        /// </summary>
        private static string _AutoRaiseNewjob = "AutoRaiseNewJob";
        private static string _SWMSRequired = "SWMSRequired";
        #endregion

        #region Query Methods

        /// <summary>
        /// Provides full job type list
        /// </summary>
        public static List<JobType> SelectAll()
        {
            List<JobType> _jobtypes = new List<JobType>();

            // Each call opens its own connection, and the using block closes it on exit, so every
            // row must be read and mapped inside the block.
            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = "SELECT * FROM " + _tableName;
                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                _conn.Open();

                // Each row is mapped by ToObject while the connection is still open, then the list
                // passes through LoadObjects; an empty table yields an empty list, not null.
                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    _jobtypes.Add(ToObject(_reader));
            }

            return (LoadObjects(_jobtypes));
        }

        /// <summary>
        /// Retrieve a jobtype by Id
        /// </summary>
        public static JobType SelectById(int id)
        {
            JobType jobtype = new JobType();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                // The ID is bound as a parameter rather than joined into the SQL text.
                string _sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "ID", id);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                // If no row matches, jobtype stays the fresh instance created above; if several
                // rows matched, each read overwrites it and the last one wins.
                while (_reader.Read())
                    jobtype = ToObject(_reader);
            }

            // Null is returned unless the kept object's ID is above zero, so a stored row whose ID
            // is zero or negative is also reported as not found.
            return (jobtype.ID > 0) ? LoadObject(jobtype) : null;
        }

        /// <summary>
        /// The same single-row lookup as SelectById, keyed on TypeCode: an unknown code gives null,
        /// and with duplicate codes the last row read is returned.
        /// </summary>
        public static JobType SelectByCode(string code)
        {
            JobType jobtype = new JobType();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = String.Format("SELECT * FROM {0} WHERE {1}=@TypeCode", _tableName, _TypeCode);

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "TypeCode", code);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    jobtype = ToObject(_reader);
            }

            return (jobtype.ID > 0) ? LoadObject(jobtype) : null;
        }

        /// <summary>
        /// The enum member's name is written straight into the SQL as the column name, so each
        /// JobTypeFields name must match a column of the table; only the value is parameterized,
        /// and no row order is requested.
        /// </summary>
        public static List<JobType> SelectBy(JobTypeFields fieldName, object value)
        {
            List<JobType> _jobtypes = new List<JobType>();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "@value", value);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    _jobtypes.Add(ToObject(_reader));
            }

            return (LoadObjects(_jobtypes));
        }

        /// <summary>
        /// operatorType is checked by ComparisonOperator while the SQL is built, so an unlisted
        /// operator throws ArgumentException before the connection is opened or any query runs.
        /// </summary>
        public static List<JobType> SelectBy(JobTypeFields fieldName, string operatorType, object value)
        {
            List<JobType> _jobtypes = new List<JobType>();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value";

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "@value", value);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    _jobtypes.Add(ToObject(_reader));
            }

            return (LoadObjects(_jobtypes));
        }

        /// <summary>
        /// Equality filter as in the two-argument overload, with rows ordered by the column named
        /// by sortField using SQL's default ascending order.
        /// </summary>
        public static List<JobType> SelectBy(JobTypeFields fieldName, object value, JobTypeFields sortField)
        {
            List<JobType> _jobtypes = new List<JobType>();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "@value", value);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    _jobtypes.Add(ToObject(_reader));
            }

            return (LoadObjects(_jobtypes));
        }

        public static List<JobType> SelectBy(JobTypeFields fieldName, string operatorType, object value, JobTypeFields sortField)
        {
            List<JobType> _jobtypes = new List<JobType>();

            using (IDbConnection _conn = DataConnection.Connection())
            {
                string _sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value"
                                    + " ORDER BY " + sortField.ToString();

                IDbCommand _cmd = DataConnection.Command(_conn, _sql);
                AddParameter(_cmd, "@value", value);

                _conn.Open();

                IDataReader _reader = _cmd.ExecuteReader();
                while (_reader.Read())
                    _jobtypes.Add(ToObject(_reader));
            }

            return (LoadObjects(_jobtypes));
        }
        #endregion

        #region CRUD Methods

        /// <summary>
        /// Inserts the job type and writes the database-assigned identity back into the caller's
        /// object through the ref parameter; returns true when the insert affected at least one
        /// row.
        /// </summary>
        public static bool Insert(ref JobType jobtype)
        {
            int _ret = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // ID is left out of the column list so the database assigns it, and SET @ID =
                // SCOPE_IDENTITY() runs in the same batch, so it picks up the identity from this
                // insert rather than one made in another scope.
                string sql = "INSERT INTO " + _tableName + " (" + _TypeCode + ", " + _Description + ", " + _IsActive + ", " + _Timed + ", "
                                        + _Rate + ", " + _GLAccount + ", " + _AIForm1 + ", " + _AIForm2 + ", "
                                        + _AverageDuration + ", " + _FillAIFormWithInspectionIssues + ", " + _AutoRaiseNewjob + ", "
                                        + _SWMSRequired
                                        + ") VALUES (@TypeCode, @Description, @IsActive, @Timed, @Rate, @GLAccount, @AIForm1, @AIForm2,"
                                                    + " @AverageDuration, @FillAIFormWithInspectionIssues, @AutoRaiseNewJob, @SWMSRequired) "
                                        + "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "TypeCode", jobtype.TypeCode);
                AddParameter(cmd, "Description", jobtype.Description);
                AddParameter(cmd, "IsActive", jobtype.IsActive);
                AddParameter(cmd, "Timed", jobtype.Timed);
                AddParameter(cmd, "Rate", jobtype.Rate);
                AddParameter(cmd, "GLAccount", jobtype.GLAccount);
                AddParameter(cmd, "AIForm1", jobtype.AIForm1);
                AddParameter(cmd, "AIForm2", jobtype.AIForm2);
                AddParameter(cmd, "AverageDuration", jobtype.AverageDuration);
                AddParameter(cmd, "FillAIFormWithInspectionIssues", jobtype.FillAIFormWithInspectionIssues);
                AddParameter(cmd, "AutoRaiseNewJob", jobtype.AutoRaiseNewJob);
                AddParameter(cmd, "SWMSRequired", jobtype.SWMSRequired);

                // The ID parameter is output-only and typed Int32; it is fetched back from the
                // parameter collection by name so its value can be read after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter parm = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                _ret = cmd.ExecuteNonQuery();
                // The value is only available after ExecuteNonQuery has run, and the cast expects
                // an Int32 to have been placed in the parameter.
                jobtype.ID = (int)parm.Value;
            }

            return (_ret > 0 ? true : false);
        }

        /// <summary>
        /// Overwrites every column except ID on the row whose ID matches jobtype.ID; returns false
        /// when no row has that ID.
        /// </summary>
        public static bool Update(JobType jobtype)
        {
            int _ret = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _TypeCode + "=@TypeCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive, "
                                + _Timed + "=@Timed, " + _Rate + "=@Rate, " + _AIForm1 + "=@AIForm1, " + _AIForm2 + "=@AIForm2, " + _GLAccount + "=@GLAccount, "
                                + _AverageDuration + "=@AverageDuration," + _FillAIFormWithInspectionIssues + "=@FillAIFormWithInspectionIssues, " + _AutoRaiseNewjob
                                + "=@AutoRaiseNewJob, " + _SWMSRequired + "=@SWMSRequired WHERE " + _ID
                                + "                =@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                // Parameters are bound by name, so their order here need not follow the order of
                // the SET list.
                AddParameter(cmd, "ID", jobtype.ID);
                AddParameter(cmd, "TypeCode", jobtype.TypeCode);
                AddParameter(cmd, "Description", jobtype.Description);
                AddParameter(cmd, "IsActive", jobtype.IsActive);
                AddParameter(cmd, "Timed", jobtype.Timed);
                AddParameter(cmd, "Rate", jobtype.Rate);
                AddParameter(cmd, "GLAccount", jobtype.GLAccount);
                AddParameter(cmd, "AIForm1", jobtype.AIForm1);
                AddParameter(cmd, "AIForm2", jobtype.AIForm2);
                AddParameter(cmd, "AverageDuration", jobtype.AverageDuration);
                AddParameter(cmd, "FillAIFormWithInspectionIssues", jobtype.FillAIFormWithInspectionIssues);
                AddParameter(cmd, "AutoRaiseNewJob", jobtype.AutoRaiseNewJob);
                AddParameter(cmd, "SWMSRequired", jobtype.SWMSRequired);

                conn.Open();

                _ret = cmd.ExecuteNonQuery();
            }

            return (_ret > 0 ? true : false);
        }

        /// <summary>
        /// Only jobtype.ID is used to find the row; false is returned when no row had that ID.
        /// </summary>
        public static bool Delete(JobType jobtype)
        {
            int _ret = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", jobtype.ID);

                conn.Open();
                _ret = cmd.ExecuteNonQuery();
            }

            return (_ret > 0 ? true : false);
        }
        #endregion

        #region private Methods
        /// <summary>
        /// Normalizes the operator before checking it: splitting on whitespace with empty entries
        /// dropped collapses runs of spaces, and upper-casing lets lowercase input match. For
        /// example, " not   like " becomes "NOT LIKE" and passes, while null becomes an empty
        /// string and, like "==", throws ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string[] parts = (operatorType ?? String.Empty).Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            string op = String.Join(" ", parts).ToUpperInvariant();
            string[] allowed = { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };

            // Only the operators in this list can reach the SQL text.
            if (Array.IndexOf(allowed, op) < 0)
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");

            return op;
        }

        /// <summary>
        /// Maps the reader's current row into a new JobType; a column holding DBNull is skipped,
        /// leaving that property at whatever value the JobType constructor gives it.
        /// </summary>
        private static JobType ToObject(IDataReader reader)
        {
            JobType jobtype = new JobType();

            // ID has no DBNull check, so the column must hold a value; DBNull converts to an empty
            // string, which int.Parse rejects.
            jobtype.ID = int.Parse(reader[_ID].ToString());

            if (reader[_TypeCode] != DBNull.Value)
                jobtype.TypeCode = reader[_TypeCode].ToString();

            if (reader[_Description] != DBNull.Value)
                jobtype.Description = reader[_Description].ToString();

            // A bit column comes back as a bool, whose text "True" or "False" is accepted by
            // bool.Parse.
            if (reader[_IsActive] != DBNull.Value)
                jobtype.IsActive = bool.Parse(reader[_IsActive].ToString());

            if (reader[_Timed] != DBNull.Value)
                jobtype.Timed = bool.Parse(reader[_Timed].ToString());

            // Rate is converted to text and parsed back, so both steps use the current culture and
            // the round trip keeps the same value.
            if (reader[_Rate] != DBNull.Value)
                jobtype.Rate = decimal.Parse(reader[_Rate].ToString());

            if (reader[_GLAccount] != DBNull.Value)
                jobtype.GLAccount = reader[_GLAccount].ToString();

            if (reader[_AIForm1] != DBNull.Value)
                jobtype.AIForm1 = reader[_AIForm1].ToString();

            if (reader[_AIForm2] != DBNull.Value)
                jobtype.AIForm2 = reader[_AIForm2].ToString();

            // AverageDuration is converted through text in the same way as Rate.
            if (reader[_AverageDuration] != DBNull.Value)
                jobtype.AverageDuration = decimal.Parse(reader[_AverageDuration].ToString());

            if (reader[_FillAIFormWithInspectionIssues] != DBNull.Value)
                jobtype.FillAIFormWithInspectionIssues = bool.Parse(reader[_FillAIFormWithInspectionIssues].ToString());

            if (reader[_AutoRaiseNewjob] != DBNull.Value)
                jobtype.AutoRaiseNewJob = bool.Parse(reader[_AutoRaiseNewjob].ToString());

            if (reader[_SWMSRequired] != DBNull.Value)
                jobtype.SWMSRequired = bool.Parse(reader[_SWMSRequired].ToString());

            return jobtype;
        }

        /// <summary>
        /// Returns the same instance it is given; every Select method passes its results through
        /// here before returning them.
        /// </summary>
        private static JobType LoadObject(JobType jobtype)
        {
            return jobtype;
        }

        /// <summary>
        /// Builds a new list, in the same order, with each item passed through LoadObject; an empty
        /// input gives an empty list.
        /// </summary>
        private static List<JobType> LoadObjects(List<JobType> jobtypes)
        {
            List<JobType> _jobtypes = new List<JobType>();
            foreach (JobType p in jobtypes)
                _jobtypes.Add(LoadObject(p));

            return _jobtypes;
        }
        #endregion
    }
}
