/*
 * Maps rows of the JobHistory table to JobHistory entities and back. Each public method opens its
 * own connection from DataConnection, builds SQL text from the static column-name fields, binds
 * values as parameters and runs it. Reads pass every row through ToObject and then through
 * LoadObjects or LoadObject before returning. Writes report success as a rows-affected count above
 * zero, and Insert also reads the new identity back through an output parameter.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class JobHistorys : DataAccessObject
    {
        #region Variables

        /// <summary>
        /// These table and column names are shared by the SQL text and by ToObject's reader
        /// lookups, so a renamed column is changed here once for both.
        /// </summary>
        static string _tableName = "JobHistory";
        static string _ID = "ID";
        static string _JobID = "JobID";
        static string _CustomerID = "CustomerID";
        static string _EquipmentID = "EquipmentID";
        static string _EmpID = "EmpID";
        static string _ContactWhen = "ContactWhen";
        static string _NewStatus = "NewStatus";
        static string _Details = "Details";
        static string _TimeStart = "TimeStart";
        static string _TimeEnd = "TimeEnd";
        #endregion

        #region Methods

        /// <summary>
        /// Returns every row of the table in whatever order the database yields, since no ORDER BY
        /// is added. An empty table gives an empty list, not null.
        /// </summary>
        public static List<JobHistory> SelectAll()
        {
            List<JobHistory> jobhistorys = new List<JobHistory>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(con, sql);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobhistorys.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobhistorys);
        }

        public static JobHistory SelectById(int id)
        {
            JobHistory jobhistory = new JobHistory();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", id);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                // Each row read overwrites the previous result, so if several rows shared an ID
                // the last one read would be returned.
                while (reader.Read())
                {
                    jobhistory = ToObject(reader);
                }
            }

            // When no row comes back, the freshly constructed JobHistory is kept, so this test on
            // its ID decides between returning it and returning null.
            if (jobhistory.ID > 0)
                return LoadObject(jobhistory);
            else
                return null;
        }

        public static List<JobHistory> SelectBy(Constants.JobHistoryFields fieldName, object value)
        {
            List<JobHistory> jobhistorys = new List<JobHistory>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobhistorys.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobhistorys);
        }

        public static List<JobHistory> SelectBy(Constants.JobHistoryFields fieldName, string operatorType, object value)
        {
            List<JobHistory> jobhistorys = new List<JobHistory>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobhistorys.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobhistorys);
        }

        /// <summary>
        /// Adds ORDER BY on sortField, also taken from the enum name, so results come back
        /// ascending by that column, which is SQL's default direction.
        /// </summary>
        public static List<JobHistory> SelectBy(Constants.JobHistoryFields fieldName, object value, Constants.JobHistoryFields sortField)
        {
            List<JobHistory> jobhistorys = new List<JobHistory>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobhistorys.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobhistorys);
        }

        /// <summary>
        /// Combines the operator form with the sorted form. Each of the four SelectBy overloads
        /// builds its own SQL, so a change to one usually has to be repeated in the others.
        /// </summary>
        public static List<JobHistory> SelectBy(Constants.JobHistoryFields fieldName, string operatorType, object value, Constants.JobHistoryFields sortField)
        {
            List<JobHistory> jobhistorys = new List<JobHistory>();

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "@value", value);
                con.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    jobhistorys.Add(ToObject(reader));
                }
            }

            return LoadObjects(jobhistorys);
        }

        public static bool Insert(ref JobHistory jobhistory)
        {
            int records = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                // SQL Server's SCOPE_IDENTITY() assigns the identity generated by this INSERT to
                // @ID, so the ID column is left out of the column list and the database fills it.
                string sql = "INSERT INTO " + _tableName + " (" + _JobID + ", " + _CustomerID + ", " + _EquipmentID + ", " + _EmpID + ", " + _ContactWhen + ", " + _NewStatus + ", " + _Details + ", " + _TimeStart + ", " + _TimeEnd + ") VALUES (@JobID, @CustomerID, @EquipmentID, @EmpID, @ContactWhen, @NewStatus, @Details, @TimeStart, @TimeEnd) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "JobID", jobhistory.JobID);
                AddParameter(cmd, "CustomerID", jobhistory.CustomerID);
                AddParameter(cmd, "EquipmentID", jobhistory.EquipmentID);
                AddParameter(cmd, "EmpID", jobhistory.EmpID);
                AddParameter(cmd, "ContactWhen", jobhistory.ContactWhen);
                AddParameter(cmd, "NewStatus", jobhistory.NewStatus);
                AddParameter(cmd, "Details", jobhistory.Details);
                AddParameter(cmd, "TimeStart", jobhistory.TimeStart);
                AddParameter(cmd, "TimeEnd", jobhistory.TimeEnd);
                // ID is declared as an Int32 output parameter with no input value. Its parameter
                // object is fetched now so that its Value can be read after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
                con.Open();

                records = cmd.ExecuteNonQuery();
                // The generated key is written back onto the caller's object. This must come after
                // ExecuteNonQuery, because the output value is filled only once the batch has run.
                jobhistory.ID = (int)parameter.Value;
            }

            return records > 0;
        }

        /// <summary>
        /// Overwrites all nine data columns of the row whose ID matches jobhistory.ID, so every
        /// property must hold its intended value, not only the changed ones. Returns false when no
        /// row has that ID.
        /// </summary>
        public static bool Update(JobHistory jobhistory)
        {
            int records = 0;

            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _JobID + "=@JobID, " + _CustomerID + "=@CustomerID, " + _EquipmentID + "=@EquipmentID, " + _EmpID + "=@EmpID, " + _ContactWhen + "=@ContactWhen, " + _NewStatus + "=@NewStatus, " + _Details + "=@Details, " + _TimeStart + "=@TimeStart, " + _TimeEnd + "=@TimeEnd WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", jobhistory.ID);
                AddParameter(cmd, "JobID", jobhistory.JobID);
                AddParameter(cmd, "CustomerID", jobhistory.CustomerID);
                AddParameter(cmd, "EquipmentID", jobhistory.EquipmentID);
                AddParameter(cmd, "EmpID", jobhistory.EmpID);
                AddParameter(cmd, "ContactWhen", jobhistory.ContactWhen);
                AddParameter(cmd, "NewStatus", jobhistory.NewStatus);
                AddParameter(cmd, "Details", jobhistory.Details);
                AddParameter(cmd, "TimeStart", jobhistory.TimeStart);
                AddParameter(cmd, "TimeEnd", jobhistory.TimeEnd);
                con.Open();

                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        /// <summary>
        /// Only jobhistory.ID is used to find the row; the other properties are ignored. Returns
        /// false when no row had that ID.
        /// </summary>
        public static bool Delete(JobHistory jobhistory)
        {
            int records = 0;
            using (IDbConnection con = DataConnection.Connection())
            {
                string sql = "DELETE FROM " + _tableName + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(con, sql);
                AddParameter(cmd, "ID", jobhistory.ID);
                con.Open();

                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        /// <summary>
        /// Converts the reader's current row. ID is parsed with no DBNull check, so it is assumed
        /// to be present. Each other column is assigned only when not DBNull, leaving that property
        /// at whatever a new JobHistory starts with. Values pass through ToString() and then
        /// int.Parse or DateTime.Parse, so a JobID of 42 becomes "42" and then 42 again.
        /// </summary>
        private static JobHistory ToObject(IDataReader reader)
        {
            JobHistory jobhistory = new JobHistory();

            jobhistory.ID = int.Parse(reader[_ID].ToString());

            if (reader[_JobID] != System.DBNull.Value)
                jobhistory.JobID = int.Parse(reader[_JobID].ToString());

            if (reader[_CustomerID] != System.DBNull.Value)
                jobhistory.CustomerID = int.Parse(reader[_CustomerID].ToString());

            if (reader[_EquipmentID] != System.DBNull.Value)
                jobhistory.EquipmentID = int.Parse(reader[_EquipmentID].ToString());

            if (reader[_EmpID] != System.DBNull.Value)
                jobhistory.EmpID = int.Parse(reader[_EmpID].ToString());

            if (reader[_ContactWhen] != System.DBNull.Value)
                jobhistory.ContactWhen = DateTime.Parse(reader[_ContactWhen].ToString());

            if (reader[_NewStatus] != System.DBNull.Value)
                jobhistory.NewStatus = int.Parse(reader[_NewStatus].ToString());

            // Details is taken as text directly, with no parsing step.
            if (reader[_Details] != System.DBNull.Value)
                jobhistory.Details = reader[_Details].ToString();

            if (reader[_TimeStart] != System.DBNull.Value)
                jobhistory.TimeStart = DateTime.Parse(reader[_TimeStart].ToString());

            if (reader[_TimeEnd] != System.DBNull.Value)
                jobhistory.TimeEnd = DateTime.Parse(reader[_TimeEnd].ToString());

            return jobhistory;
        }

        /// <summary>
        /// Returns its argument unchanged, so every read path hands entities back exactly as
        /// ToObject built them.
        /// </summary>
        private static JobHistory LoadObject(JobHistory jobhistory)
        {
            return jobhistory;
        }

        /// <summary>
        /// Builds a new list that holds the same objects in the same order, each passed through
        /// LoadObject.
        /// </summary>
        private static List<JobHistory> LoadObjects(List<JobHistory> jobhistorys)
        {
            List<JobHistory> _jobhistorys = new List<JobHistory>();

            foreach (JobHistory _jobhistory in jobhistorys)
            {
                _jobhistorys.Add(LoadObject(_jobhistory));
            }

            return _jobhistorys;
        }

        #endregion
    }
}
