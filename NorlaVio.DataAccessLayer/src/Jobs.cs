/*
 * Reads and writes rows of the Jobs table and maps them to and from Job objects through the
 * ADO.NET interfaces. Each public method gets its own connection from DataConnection, builds its
 * SQL from the column-name strings below, binds values with AddParameter, and runs the command.
 * Select methods pass each row through ToObject and then through LoadObject or LoadObjects before
 * returning. Insert, Update, Delete and DeleteAll report success as at least one affected row.
 * Insert writes the database-generated key back into the Job, and Update and Delete find the row
 * by that ID.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Drawing.Imaging;
using DotNetHelpers.UltimateImageResizer;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static access methods for the Jobs table. The class declares no instance members, and the
    /// only shared data are the static column-name strings, so every call runs on its own
    /// connection and does not depend on an earlier call.
    /// </summary>
    public class Jobs : DataAccessObject
    {
        #region Constant fields
        /// <summary>
        /// Table name concatenated into every statement in this class. Changing it redirects every
        /// select, insert, update and delete at once.
        /// </summary>
        private static string _tableName = "Jobs";
        /// <summary>
        /// Each of these strings has two roles. It is the column name spliced into the SQL text,
        /// and it is the parameter name handed to AddParameter for the matching @-placeholder. It
        /// is also the key ToObject reads from the reader. Renaming one therefore changes the SQL,
        /// the binding and the mapping together, and it must still match a real column.
        /// </summary>
        private static string _ID = "ID";
        private static string _JobNum = "JobNum";
        private static string _ParentJob = "ParentJob";
        private static string _QuoteNum = "QuoteNum";
        private static string _CustomerID = "CustomerID";
        private static string _CustJobNum = "CustJobNum";
        private static string _CustContactID = "CustContactID";
        private static string _ClientID = "ClientID";
        private static string _ClientJobNum = "ClientJobNum";
        private static string _ClientContactID = "ClientContactID";
        private static string _SerialNum = "SerialNum";
        private static string _Descrip = "Descrip";
        private static string _JobType = "JobType";
        private static string _JobCategory = "JobCategory";
        private static string _JobStatus = "JobStatus";
        private static string _Response = "Response";
        private static string _FailureMode = "FailureMode";
        private static string _Cause = "Cause";
        private static string _Location = "Location";
        private static string _Department = "Department";
        private static string _SiteAddress = "SiteAddress";
        private static string _SiteContact = "SiteContact";
        private static string _JobIn = "JobIn";
        private static string _EquipmentIn = "EquipmentIn";
        private static string _Quoted = "Quoted";
        private static string _CustApproved = "CustApproved";
        private static string _DueDate = "DueDate";
        private static string _Repaired = "Repaired";
        private static string _CustNotified = "CustNotified";
        private static string _ClientNotified = "ClientNotified";
        private static string _PickedUp = "PickedUp";
        private static string _InvoiceRaised = "InvoiceRaised";
        private static string _JobCompleted = "JobCompleted";
        private static string _TakenBy = "TakenBy";
        private static string _RequestedBy = "RequestedBy";
        private static string _AllocatedTo = "AllocatedTo";
        private static string _Tech2 = "Tech2";
        private static string _Supervisor = "Supervisor";
        private static string _Charge = "Charge";
        private static string _SLAJob = "SLAJob";
        private static string _SchedMaintJob = "SchedMaintJob";
        private static string _FTF = "FTF";
        private static string _JobBookmark = "JobBookmark";
        private static string _CustomerSatisfaction = "CustomerSatisfaction";
        private static string _JobNotes = "JobNotes";
        private static string _JobComments = "JobComments";
        private static string _SafetyNotes = "SafetyNotes";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
        private static string _Longtitude = "Longtitude";
        private static string _Latitude = "Latitude";
        #endregion

        #region Select methods
        /// <summary>
        /// Returns every row as an expanded Job. There is no ORDER BY, so the order is whatever the
        /// database returns. An empty table gives an empty list, not null.
        /// </summary>
        public static List<Job> SelectAll()
        {
            //define job collection
            List<Job> objJobs = new List<Job>();

            //define the sql
            string sql = "SELECT * FROM " + Jobs._tableName;

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The command is bound to the connection before the connection opens. Nothing runs
                // against the database until ExecuteReader below.
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // Read moves forward one row per call and returns false after the last one. Each
                // row is mapped while the connection is still open, because the reader cannot be
                // used once the using block has disposed the connection.
                while (reader.Read())
                {
                    // ToObject copies the current row into a fresh Job. The list therefore holds
                    // one independent object per row, and no object is reused between rows.
                    objJobs.Add(ToObject(reader));
                }
            }

            //expand jobs
            return LoadObjects(objJobs);
        }

        /// <summary>
        /// Looks up one job by its numeric ID. It returns the expanded Job when a row is found and
        /// null otherwise.
        /// </summary>
        public static Job SelectById(int id)
        {
            // This placeholder is what remains when the query returns no row. The ID test after
            // the loop decides whether anything was found.
            Job objJob = new Job();

            //define the sql
            string sql = @"SELECT * FROM " + Jobs._tableName + " WHERE " +
                Jobs._ID + "=@ID";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The id travels as a parameter, so it is never spliced into the SQL text. Only
                // the column name comes from a string field.
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row came back, each pass overwrites objJob and only the last
                // row survives. Filtering on ID normally leaves at most one row.
                while (reader.Read())
                {
                    objJob = ToObject(reader);
                }
            }

            // A positive ID is taken as proof that a row was mapped. For example, a request for ID
            // 42 that matches nothing leaves the placeholder in place, and null is returned unless
            // that placeholder's ID is positive. A stored row with an ID of zero or below is also
            // reported as null.
            if (objJob.ID > 0)
            {
                //expand jobs
                return LoadObject(objJob);
            }
            return null;
        }

        /// <summary>
        /// Same steps as SelectById, but the match is on the JobNum text. If two rows share a job
        /// number, the last one read is returned. If none match, the result is null.
        /// </summary>
        public static Job SelectByCode(string code)
        {
            Job objJob = new Job();

            //define the sql
            string sql = @"SELECT * FROM " + Jobs._tableName + " WHERE " +
                           Jobs._JobNum + "=@JobNum";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The code string is bound as a parameter value and compared with =, so no pattern
                // matching takes place.
                AddParameter(cmd, "JobNum", code);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    objJob = ToObject(reader);
                }
            }

            // The same not-found rule as SelectById applies: only a mapped job with a positive ID
            // is expanded and returned.
            if (objJob.ID > 0)
            {
                //expand jobs
                return LoadObject(objJob);
            }
            return null;
        }

        public static List<Job> SelectBy(JobFields fieldName, object value)
        {
            //define job collection
            List<Job> objJobs = new List<Job>();

            //define the sql
            string sql = "SELECT * FROM " + _tableName + " WHERE " +
                          fieldName.ToString() + " = @value";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // Only the compared value is a parameter; the column name is already fixed in the
                // SQL text. No match gives an empty list.
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    objJobs.Add(ToObject(reader));
                }
            }

            //expand jobs
            return LoadObjects(objJobs);
        }

        /// <summary>
        /// Select jobs by name other than "=" and expand
        /// </summary>
        public static List<Job> SelectBy(JobFields fieldName, string operatorType, object value)
        {
            //define job collection
            List<Job> objJobs = new List<Job>();

            //define the sql
            string sql = "SELECT * FROM " + _tableName + " WHERE " +
                          fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The statement built above places whatever CheckOperator returns between the
                // column name and @value. The comparison text therefore becomes part of the SQL
                // itself, while the value still travels as a parameter.
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Rows are mapped one by one, as in the equality overload. The expansion step
                    // runs only after the connection has been disposed.
                    objJobs.Add(ToObject(reader));
                }
            }

            //expand jobs
            return LoadObjects(objJobs);
        }

        /// <summary>
        /// Equality filter with the results ordered by a second JobFields column. No direction is
        /// written, so the database sorts ascending. The sort column is spliced in by name in the
        /// same way as the filter column.
        /// </summary>
        public static List<Job> SelectBy(JobFields fieldName, object value, JobFields sortField)
        {
            //define job collection
            List<Job> objJobs = new List<Job>();

            //define the sql
            string sql = "SELECT * FROM " + _tableName +
                          " WHERE " + fieldName.ToString() + " = @value ORDER BY " +
                          sortField.ToString();

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // The list keeps the order the reader produced, which is the ORDER BY order.
                    // LoadObjects preserves that order.
                    objJobs.Add(ToObject(reader));
                }
            }

            //expand jobs
            return LoadObjects(objJobs);
        }

        /// <summary>
        /// Select all jobs by sorting order and expand
        /// </summary>
        public static List<Job> SelectBy(JobFields fieldName, string operatorType, Object value, JobFields sortField)
        {
            //define job collection
            List<Job> objJobs = new List<Job>();

            //define the sql
            string sql = "SELECT * FROM " + _tableName +
                          " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" +
                          " ORDER BY " + sortField.ToString();

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines the operator form and the sort form. The SQL reads "WHERE <field>
                // <CheckOperator result> @value ORDER BY <sortField>", with only the value bound
                // as a parameter.
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    objJobs.Add(ToObject(reader));
                }
            }

            //expand jobs
            return LoadObjects(objJobs);
        }
        #endregion

        #region Insert, update, delete methods
        public static bool Insert(ref Job job)
        {
            int numAffected = 0;
            //define the sql
            string sql = "INSERT INTO " + _tableName + " (" +
                Jobs._JobNum + ", " +
                Jobs._ParentJob + ", " +
                Jobs._QuoteNum + ", " +
                Jobs._CustomerID + ", " +
                Jobs._CustJobNum + ", " +
                Jobs._CustContactID + ", " +
                Jobs._ClientID + ", " +
                Jobs._ClientJobNum + ", " +
                Jobs._ClientContactID + ", " +
                Jobs._SerialNum + ", " +
                Jobs._Descrip + ", " +
                Jobs._JobType + ", " +
                Jobs._JobCategory + ", " +
                Jobs._JobStatus + ", " +
                Jobs._Response + ", " +
                Jobs._FailureMode + ", " +
                Jobs._Cause + ", " +
                Jobs._Location + ", " +
                Jobs._Department + ", " +
                Jobs._SiteAddress + ", " +
                Jobs._SiteContact + ", " +
                Jobs._JobIn + ", " +
                Jobs._EquipmentIn + ", " +
                Jobs._Quoted + ", " +
                Jobs._CustApproved + ", " +
                Jobs._DueDate + ", " +
                Jobs._Repaired + ", " +
                Jobs._CustNotified + ", " +
                Jobs._ClientNotified + ", " +
                Jobs._PickedUp + ", " +
                Jobs._InvoiceRaised + ", " +
                Jobs._JobCompleted + ", " +
                Jobs._TakenBy + ", " +
                Jobs._RequestedBy + ", " +
                Jobs._AllocatedTo + ", " +
                Jobs._Tech2 + ", " +
                Jobs._Supervisor + ", " +
                Jobs._Charge + ", " +
                Jobs._SLAJob + ", " +
                Jobs._SchedMaintJob + ", " +
                Jobs._FTF + ", " +
                Jobs._JobBookmark + ", " +
                Jobs._CustomerSatisfaction + ", " +
                Jobs._JobNotes + ", " +
                Jobs._JobComments + ", " +
                Jobs._SafetyNotes + ", " +
                Jobs._UpdateUser + ", " +
                Jobs._Longtitude + ", " +
                Jobs._Latitude + ", " +
                Jobs._Updated + ") VALUES (" +
                "@JobNum, @ParentJob, @QuoteNum, @CustomerID, @CustJobNum, @CustContactID, @ClientID, @ClientJobNum, @ClientContactID, @SerialNum, @Descrip, @JobType, @JobCategory, @JobStatus, @Response, @FailureMode, @Cause, @Location, @Department, @SiteAddress, @SiteContact, @JobIn, @EquipmentIn, @Quoted, @CustApproved, @DueDate, @Repaired, @CustNotified, @ClientNotified, @PickedUp, @InvoiceRaised, @JobCompleted, @TakenBy, @RequestedBy, @AllocatedTo, @Tech2, @Supervisor, @Charge, @SLAJob, @SchedMaintJob, @FTF, @JobBookmark, @CustomerSatisfaction, @JobNotes, @JobComments, @SafetyNotes, @UpdateUser, @Longtitude, @Latitude, @Updated) SET @ID = SCOPE_IDENTITY();";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list and the VALUES list above name the same columns in the same
                // order. Adding a column means changing both lists and adding an AddParameter call
                // here. Otherwise a placeholder has no value or a value lands in the wrong column.
                IDbCommand cmd = DataConnection.Command(conn, sql);

                //set parameter values
                AddParameter(cmd, Jobs._JobNum, job.JobNum);
                AddParameter(cmd, Jobs._ParentJob, job.ParentJob);
                AddParameter(cmd, Jobs._QuoteNum, job.QuoteNum);
                AddParameter(cmd, Jobs._CustomerID, job.CustomerID);
                AddParameter(cmd, Jobs._CustJobNum, job.CustJobNum);
                AddParameter(cmd, Jobs._CustContactID, job.CustContactID);
                AddParameter(cmd, Jobs._ClientID, job.ClientID);
                AddParameter(cmd, Jobs._ClientJobNum, job.ClientJobNum);
                AddParameter(cmd, Jobs._ClientContactID, job.ClientContactID);
                AddParameter(cmd, Jobs._SerialNum, job.SerialNum);
                AddParameter(cmd, Jobs._Descrip, job.Descrip);
                AddParameter(cmd, Jobs._JobType, job.JobType);
                AddParameter(cmd, Jobs._JobCategory, job.JobCategory);
                AddParameter(cmd, Jobs._JobStatus, job.JobStatus);
                AddParameter(cmd, Jobs._Response, job.Response);
                AddParameter(cmd, Jobs._FailureMode, job.FailureMode);
                AddParameter(cmd, Jobs._Cause, job.Cause);
                AddParameter(cmd, Jobs._Location, job.Location);
                AddParameter(cmd, Jobs._Department, job.Department);
                AddParameter(cmd, Jobs._SiteAddress, job.SiteAddress);
                AddParameter(cmd, Jobs._SiteContact, job.SiteContact);
                AddParameter(cmd, Jobs._JobIn, job.JobIn);
                AddParameter(cmd, Jobs._EquipmentIn, job.EquipmentIn);
                AddParameter(cmd, Jobs._Quoted, job.Quoted);
                AddParameter(cmd, Jobs._CustApproved, job.CustApproved);
                AddParameter(cmd, Jobs._DueDate, job.DueDate);
                AddParameter(cmd, Jobs._Repaired, job.Repaired);
                AddParameter(cmd, Jobs._CustNotified, job.CustNotified);
                AddParameter(cmd, Jobs._ClientNotified, job.ClientNotified);
                AddParameter(cmd, Jobs._PickedUp, job.PickedUp);
                AddParameter(cmd, Jobs._InvoiceRaised, job.InvoiceRaised);
                AddParameter(cmd, Jobs._JobCompleted, job.JobCompleted);
                AddParameter(cmd, Jobs._TakenBy, job.TakenBy);
                AddParameter(cmd, Jobs._RequestedBy, job.RequestedBy);
                AddParameter(cmd, Jobs._AllocatedTo, job.AllocatedTo);
                AddParameter(cmd, Jobs._Tech2, job.Tech2);
                AddParameter(cmd, Jobs._Supervisor, job.Supervisor);
                AddParameter(cmd, Jobs._Charge, job.Charge);
                AddParameter(cmd, Jobs._SLAJob, job.SLAJob);
                AddParameter(cmd, Jobs._SchedMaintJob, job.SchedMaintJob);
                AddParameter(cmd, Jobs._FTF, job.FTF);
                AddParameter(cmd, Jobs._JobBookmark, job.JobBookmark);
                AddParameter(cmd, Jobs._CustomerSatisfaction, job.CustomerSatisfaction);
                AddParameter(cmd, Jobs._JobNotes, job.JobNotes);
                AddParameter(cmd, Jobs._JobComments, job.JobComments);
                AddParameter(cmd, Jobs._SafetyNotes, job.SafetyNotes);
                // UpdateUser and Updated are taken from the Job exactly as given, and nothing in
                // this statement stamps them. The caller sets them before inserting.
                AddParameter(cmd, Jobs._UpdateUser, job.UpdateUser);
                AddParameter(cmd, Jobs._Longtitude, job.Longtitude);
                AddParameter(cmd, Jobs._Latitude, job.Latitude);
                AddParameter(cmd, Jobs._Updated, job.Updated);
                // Output parameter with no input value, typed Int32. After the command finishes,
                // it holds the identity value from SCOPE_IDENTITY.
                AddParameter(cmd, Jobs._ID, null, DbType.Int32, ParameterDirection.Output);
                // Fetched by the same name used in the AddParameter call above. The reference is
                // kept so its Value can be read once the command has run.
                IDataParameter parID = (IDataParameter)cmd.Parameters[Jobs._ID];

                conn.Open();
                // The count comes from the INSERT. The SET assignment in the same batch adds no
                // rows, so a successful single-row insert returns 1.
                numAffected = cmd.ExecuteNonQuery();

                // Output parameters are filled only when the command completes, so this read must
                // come after ExecuteNonQuery. The direct int cast expects SCOPE_IDENTITY to have
                // produced the new key.
                job.ID = (int)parID.Value;
            }
            // True means the row was written. Because job is passed by ref, the caller's variable
            // now carries the new ID.
            return numAffected > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID equals job.ID with the Job's current
        /// values. The Job should first be loaded in full, or properties left unset will overwrite
        /// stored data. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(Job job)
        {
            int numAffected = 0;

            //define the sql
            string sql = "UPDATE " + _tableName + " SET " + 
                Jobs._JobNum + "=@JobNum, " +
                Jobs._ParentJob + "=@ParentJob, " +
                Jobs._QuoteNum + "=@QuoteNum, " +
                Jobs._CustomerID + "=@CustomerID, " +
                Jobs._CustJobNum + "=@CustJobNum, " +
                Jobs._CustContactID + "=@CustContactID, " +
                Jobs._ClientID + "=@ClientID, " +
                Jobs._ClientJobNum + "=@ClientJobNum, " +
                Jobs._ClientContactID + "=@ClientContactID, " +
                Jobs._SerialNum + "=@SerialNum, " +
                Jobs._Descrip + "=@Descrip, " +
                Jobs._JobType + "=@JobType, " +
                Jobs._JobCategory + "=@JobCategory, " +
                Jobs._JobStatus + "=@JobStatus, " +
                Jobs._Response + "=@Response, " +
                Jobs._FailureMode + "=@FailureMode, " +
                Jobs._Cause + "=@Cause, " +
                Jobs._Location + "=@Location, " +
                Jobs._Department + "=@Department, " +
                Jobs._SiteAddress + "=@SiteAddress, " +
                Jobs._SiteContact + "=@SiteContact, " +
                Jobs._JobIn + "=@JobIn, " +
                Jobs._EquipmentIn + "=@EquipmentIn, " +
                Jobs._Quoted + "=@Quoted, " +
                Jobs._CustApproved + "=@CustApproved, " +
                Jobs._DueDate + "=@DueDate, " +
                Jobs._Repaired + "=@Repaired, " +
                Jobs._CustNotified + "=@CustNotified, " +
                Jobs._ClientNotified + "=@ClientNotified, " +
                Jobs._PickedUp + "=@PickedUp, " +
                Jobs._InvoiceRaised + "=@InvoiceRaised, " +
                Jobs._JobCompleted + "=@JobCompleted, " +
                Jobs._TakenBy + "=@TakenBy, " +
                Jobs._RequestedBy + "=@RequestedBy, " +
                Jobs._AllocatedTo + "=@AllocatedTo, " +
                Jobs._Tech2 + "=@Tech2, " +
                Jobs._Supervisor + "=@Supervisor, " +
                Jobs._Charge + "=@Charge, " +
                Jobs._SLAJob + "=@SLAJob, " +
                Jobs._SchedMaintJob + "=@SchedMaintJob, " +
                Jobs._FTF + "=@FTF, " +
                Jobs._JobBookmark + "=@JobBookmark, " +
                Jobs._CustomerSatisfaction + "=@CustomerSatisfaction, " +
                Jobs._JobNotes + "=@JobNotes, " +
                Jobs._JobComments + "=@JobComments, " +
                Jobs._SafetyNotes + "=@SafetyNotes, " +
                Jobs._UpdateUser + "=@UpdateUser, " +
                Jobs._Longtitude + "=@Longtitude, " +
                Jobs._Latitude + "=@Latitude, " +
                Jobs._Updated + "=@Updated WHERE " +
                Jobs._ID + "=@ID";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                //set parameter values
                AddParameter(cmd, Jobs._ID, job.ID);
                // ID is bound only for the WHERE clause and is not among the SET columns. A job's
                // key therefore never changes through this method.
                AddParameter(cmd, Jobs._JobNum, job.JobNum);
                AddParameter(cmd, Jobs._ParentJob, job.ParentJob);
                AddParameter(cmd, Jobs._QuoteNum, job.QuoteNum);
                AddParameter(cmd, Jobs._CustomerID, job.CustomerID);
                AddParameter(cmd, Jobs._CustJobNum, job.CustJobNum);
                AddParameter(cmd, Jobs._CustContactID, job.CustContactID);
                AddParameter(cmd, Jobs._ClientID, job.ClientID);
                AddParameter(cmd, Jobs._ClientJobNum, job.ClientJobNum);
                AddParameter(cmd, Jobs._ClientContactID, job.ClientContactID);
                AddParameter(cmd, Jobs._SerialNum, job.SerialNum);
                AddParameter(cmd, Jobs._Descrip, job.Descrip);
                AddParameter(cmd, Jobs._JobType, job.JobType);
                AddParameter(cmd, Jobs._JobCategory, job.JobCategory);
                AddParameter(cmd, Jobs._JobStatus, job.JobStatus);
                AddParameter(cmd, Jobs._Response, job.Response);
                AddParameter(cmd, Jobs._FailureMode, job.FailureMode);
                AddParameter(cmd, Jobs._Cause, job.Cause);
                AddParameter(cmd, Jobs._Location, job.Location);
                AddParameter(cmd, Jobs._Department, job.Department);
                AddParameter(cmd, Jobs._SiteAddress, job.SiteAddress);
                AddParameter(cmd, Jobs._SiteContact, job.SiteContact);
                AddParameter(cmd, Jobs._JobIn, job.JobIn);
                AddParameter(cmd, Jobs._EquipmentIn, job.EquipmentIn);
                AddParameter(cmd, Jobs._Quoted, job.Quoted);
                AddParameter(cmd, Jobs._CustApproved, job.CustApproved);
                AddParameter(cmd, Jobs._DueDate, job.DueDate);
                AddParameter(cmd, Jobs._Repaired, job.Repaired);
                AddParameter(cmd, Jobs._CustNotified, job.CustNotified);
                AddParameter(cmd, Jobs._ClientNotified, job.ClientNotified);
                AddParameter(cmd, Jobs._PickedUp, job.PickedUp);
                AddParameter(cmd, Jobs._InvoiceRaised, job.InvoiceRaised);
                AddParameter(cmd, Jobs._JobCompleted, job.JobCompleted);
                AddParameter(cmd, Jobs._TakenBy, job.TakenBy);
                AddParameter(cmd, Jobs._RequestedBy, job.RequestedBy);
                AddParameter(cmd, Jobs._AllocatedTo, job.AllocatedTo);
                AddParameter(cmd, Jobs._Tech2, job.Tech2);
                AddParameter(cmd, Jobs._Supervisor, job.Supervisor);
                AddParameter(cmd, Jobs._Charge, job.Charge);
                AddParameter(cmd, Jobs._SLAJob, job.SLAJob);
                AddParameter(cmd, Jobs._SchedMaintJob, job.SchedMaintJob);
                AddParameter(cmd, Jobs._FTF, job.FTF);
                AddParameter(cmd, Jobs._JobBookmark, job.JobBookmark);
                AddParameter(cmd, Jobs._CustomerSatisfaction, job.CustomerSatisfaction);
                AddParameter(cmd, Jobs._JobNotes, job.JobNotes);
                AddParameter(cmd, Jobs._JobComments, job.JobComments);
                AddParameter(cmd, Jobs._SafetyNotes, job.SafetyNotes);
                AddParameter(cmd, Jobs._UpdateUser, job.UpdateUser);
                AddParameter(cmd, Jobs._Longtitude, job.Longtitude);
                AddParameter(cmd, Jobs._Latitude, job.Latitude);
                // Updated is written exactly as job.Updated holds it, and UpdateUser likewise. Set
                // both before calling if the row should record who changed it and when.
                AddParameter(cmd, Jobs._Updated, job.Updated);
                conn.Open();
                // A count of 0 means no row matched job.ID. The method then returns false rather
                // than throwing.
                numAffected = cmd.ExecuteNonQuery();
            }
            return numAffected > 0;
        }

        /// <summary>
        /// Deletes the row whose ID equals job.ID. No other property is read, and the Job object
        /// itself, including its ID, is left unchanged.
        /// </summary>
        public static bool Delete(Job job)
        {
            int numAffected = 0;
            //define the sql
            string sql = @"DELETE FROM " + _tableName + " WHERE " +
                Jobs._ID + "=@ID";

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // Only the key is bound. Two Job objects with the same ID delete the same row.
                AddParameter(cmd, Jobs._ID, job.ID);
                conn.Open();
                numAffected = cmd.ExecuteNonQuery();
            }
            // False when no row had that ID, for example when the same job is deleted a second
            // time.
            return numAffected > 0;
        }

        /// <summary>
        /// ONLY FOR TEST USE
        /// </summary>
        public static bool DeleteAll()
        {
            // Removes every row of the table with one statement. Returns true if at least one row
            // was removed and false when the table was already empty.
            int numAffected = 0;
            //define the sql
            string sql = @"DELETE FROM " + _tableName;

            //a using block ensures resources are closed and disposed even if there's an error
            using (IDbConnection conn = DataConnection.Connection())
            {
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                // The count is the number of rows removed, so any count above zero gives true.
                numAffected = cmd.ExecuteNonQuery();
            }
            return numAffected > 0;
        }
        #endregion

        #region Converters and loaders
        /// <summary>
        /// Maps the reader's current row onto a new Job. Each nullable column is checked against
        /// DBNull first, and a NULL leaves that property at whatever the new Job starts with.
        /// Non-text values take a round trip: ToString, then int, DateTime or bool Parse. The text
        /// form of each value must therefore parse back into that type.
        /// </summary>
        private static Job ToObject(IDataReader reader)
        {
            Job objJob = new Job();
            // ID is read without a DBNull check, so every row must carry an ID value for int.Parse
            // to succeed.
            objJob.ID = int.Parse(reader[Jobs._ID].ToString());
            if (reader[Jobs._JobNum] != System.DBNull.Value)
            {
                objJob.JobNum = reader[Jobs._JobNum].ToString();
            }
            if (reader[Jobs._ParentJob] != System.DBNull.Value)
            {
                // Integer columns go through text and back. For example, a stored 17 becomes "17"
                // and then 17. A stored number outside the int range would make int.Parse throw.
                objJob.ParentJob = int.Parse(reader[Jobs._ParentJob].ToString());
            }
            if (reader[Jobs._QuoteNum] != System.DBNull.Value)
            {
                objJob.QuoteNum = reader[Jobs._QuoteNum].ToString();
            }
            if (reader[Jobs._CustomerID] != System.DBNull.Value)
            {
                objJob.CustomerID = int.Parse(reader[Jobs._CustomerID].ToString());
            }
            if (reader[Jobs._CustJobNum] != System.DBNull.Value)
            {
                objJob.CustJobNum = reader[Jobs._CustJobNum].ToString();
            }
            if (reader[Jobs._CustContactID] != System.DBNull.Value)
            {
                objJob.CustContactID = int.Parse(reader[Jobs._CustContactID].ToString());
            }
            if (reader[Jobs._ClientID] != System.DBNull.Value)
            {
                objJob.ClientID = int.Parse(reader[Jobs._ClientID].ToString());
            }
            if (reader[Jobs._ClientJobNum] != System.DBNull.Value)
            {
                objJob.ClientJobNum = reader[Jobs._ClientJobNum].ToString();
            }
            if (reader[Jobs._ClientContactID] != System.DBNull.Value)
            {
                objJob.ClientContactID = int.Parse(reader[Jobs._ClientContactID].ToString());
            }
            if (reader[Jobs._SerialNum] != System.DBNull.Value)
            {
                // SerialNum is parsed as an integer like the ID columns, even though JobNum,
                // QuoteNum and the other number columns above are kept as text.
                objJob.SerialNum = int.Parse(reader[Jobs._SerialNum].ToString());
            }
            if (reader[Jobs._Descrip] != System.DBNull.Value)
            {
                objJob.Descrip = reader[Jobs._Descrip].ToString();
            }
            if (reader[Jobs._JobType] != System.DBNull.Value)
            {
                objJob.JobType = int.Parse(reader[Jobs._JobType].ToString());
            }
            if (reader[Jobs._JobCategory] != System.DBNull.Value)
            {
                objJob.JobCategory = int.Parse(reader[Jobs._JobCategory].ToString());
            }
            if (reader[Jobs._JobStatus] != System.DBNull.Value)
            {
                objJob.JobStatus = int.Parse(reader[Jobs._JobStatus].ToString());
            }
            if (reader[Jobs._Response] != System.DBNull.Value)
            {
                objJob.Response = int.Parse(reader[Jobs._Response].ToString());
            }
            if (reader[Jobs._FailureMode] != System.DBNull.Value)
            {
                objJob.FailureMode = int.Parse(reader[Jobs._FailureMode].ToString());
            }
            if (reader[Jobs._Cause] != System.DBNull.Value)
            {
                objJob.Cause = int.Parse(reader[Jobs._Cause].ToString());
            }
            if (reader[Jobs._Location] != System.DBNull.Value)
            {
                objJob.Location = int.Parse(reader[Jobs._Location].ToString());
            }
            if (reader[Jobs._Department] != System.DBNull.Value)
            {
                objJob.Department = int.Parse(reader[Jobs._Department].ToString());
            }
            if (reader[Jobs._SiteAddress] != System.DBNull.Value)
            {
                // Text columns are copied as the ToString of the value, so an empty string in the
                // database arrives as an empty string. Only NULL is skipped.
                objJob.SiteAddress = reader[Jobs._SiteAddress].ToString();
            }
            if (reader[Jobs._SiteContact] != System.DBNull.Value)
            {
                objJob.SiteContact = reader[Jobs._SiteContact].ToString();
            }
            if (reader[Jobs._JobIn] != System.DBNull.Value)
            {
                // Both the ToString and the DateTime.Parse use the current culture, so the text is
                // read back in the form it was written. The default text form has no fraction of a
                // second, so sub-second parts are not carried into the Job.
                objJob.JobIn = DateTime.Parse(reader[Jobs._JobIn].ToString());
            }
            if (reader[Jobs._EquipmentIn] != System.DBNull.Value)
            {
                objJob.EquipmentIn = DateTime.Parse(reader[Jobs._EquipmentIn].ToString());
            }
            if (reader[Jobs._Quoted] != System.DBNull.Value)
            {
                objJob.Quoted = DateTime.Parse(reader[Jobs._Quoted].ToString());
            }
            if (reader[Jobs._CustApproved] != System.DBNull.Value)
            {
                objJob.CustApproved = DateTime.Parse(reader[Jobs._CustApproved].ToString());
            }
            if (reader[Jobs._DueDate] != System.DBNull.Value)
            {
                objJob.DueDate = DateTime.Parse(reader[Jobs._DueDate].ToString());
            }
            if (reader[Jobs._Repaired] != System.DBNull.Value)
            {
                objJob.Repaired = DateTime.Parse(reader[Jobs._Repaired].ToString());
            }
            if (reader[Jobs._CustNotified] != System.DBNull.Value)
            {
                objJob.CustNotified = DateTime.Parse(reader[Jobs._CustNotified].ToString());
            }
            if (reader[Jobs._ClientNotified] != System.DBNull.Value)
            {
                objJob.ClientNotified = DateTime.Parse(reader[Jobs._ClientNotified].ToString());
            }
            if (reader[Jobs._PickedUp] != System.DBNull.Value)
            {
                objJob.PickedUp = DateTime.Parse(reader[Jobs._PickedUp].ToString());
            }
            if (reader[Jobs._InvoiceRaised] != System.DBNull.Value)
            {
                objJob.InvoiceRaised = DateTime.Parse(reader[Jobs._InvoiceRaised].ToString());
            }
            if (reader[Jobs._JobCompleted] != System.DBNull.Value)
            {
                objJob.JobCompleted = DateTime.Parse(reader[Jobs._JobCompleted].ToString());
            }
            if (reader[Jobs._TakenBy] != System.DBNull.Value)
            {
                objJob.TakenBy = int.Parse(reader[Jobs._TakenBy].ToString());
            }
            if (reader[Jobs._RequestedBy] != System.DBNull.Value)
            {
                objJob.RequestedBy = int.Parse(reader[Jobs._RequestedBy].ToString());
            }
            if (reader[Jobs._AllocatedTo] != System.DBNull.Value)
            {
                objJob.AllocatedTo = int.Parse(reader[Jobs._AllocatedTo].ToString());
            }
            if (reader[Jobs._Tech2] != System.DBNull.Value)
            {
                objJob.Tech2 = int.Parse(reader[Jobs._Tech2].ToString());
            }
            if (reader[Jobs._Supervisor] != System.DBNull.Value)
            {
                objJob.Supervisor = int.Parse(reader[Jobs._Supervisor].ToString());
            }
            if (reader[Jobs._Charge] != System.DBNull.Value)
            {
                // Charge is parsed as an integer, so the stored value's text form must be a whole
                // number for int.Parse to accept it.
                objJob.Charge = int.Parse(reader[Jobs._Charge].ToString());
            }
            if (reader[Jobs._SLAJob] != System.DBNull.Value)
            {
                // A bool value prints as "True" or "False", which are the forms bool.Parse
                // accepts. This line therefore relies on the column arriving as a bool.
                objJob.SLAJob = bool.Parse(reader[Jobs._SLAJob].ToString());
            }
            if (reader[Jobs._SchedMaintJob] != System.DBNull.Value)
            {
                objJob.SchedMaintJob = bool.Parse(reader[Jobs._SchedMaintJob].ToString());
            }
            if (reader[Jobs._FTF] != System.DBNull.Value)
            {
                objJob.FTF = bool.Parse(reader[Jobs._FTF].ToString());
            }
            if (reader[Jobs._JobBookmark] != System.DBNull.Value)
            {
                objJob.JobBookmark = bool.Parse(reader[Jobs._JobBookmark].ToString());
            }
            // CustomerSatisfaction is parsed as an integer, like the other coded columns above.
            if (reader[Jobs._CustomerSatisfaction] != System.DBNull.Value)
            {
                objJob.CustomerSatisfaction = int.Parse(reader[Jobs._CustomerSatisfaction].ToString());
            }
            // Coordinates are kept as text, so no numeric parsing or range check happens here.
            // These columns are read in a different order from the INSERT list, which does not
            // matter because every value is fetched by column name.
            if (reader[Jobs._Longtitude] != System.DBNull.Value)
            {
                objJob.Longtitude = reader[Jobs._Longtitude].ToString();
            }
            if (reader[Jobs._Latitude] != System.DBNull.Value)
            {
                objJob.Latitude = reader[Jobs._Latitude].ToString();
            }
            if (reader[Jobs._JobNotes] != System.DBNull.Value)
            {
                objJob.JobNotes = reader[Jobs._JobNotes].ToString();
            }
            if (reader[Jobs._JobComments] != System.DBNull.Value)
            {
                objJob.JobComments = reader[Jobs._JobComments].ToString();
            }
            if (reader[Jobs._SafetyNotes] != System.DBNull.Value)
            {
                objJob.SafetyNotes = reader[Jobs._SafetyNotes].ToString();
            }
            if (reader[Jobs._UpdateUser] != System.DBNull.Value)
            {
                objJob.UpdateUser = reader[Jobs._UpdateUser].ToString();
            }
            // Updated is the last column mapped. Every column in the INSERT list is read back here
            // under the same name.
            if (reader[Jobs._Updated] != System.DBNull.Value)
            {
                objJob.Updated = DateTime.Parse(reader[Jobs._Updated].ToString());
            }
            // The returned Job holds only the columns of this row. Related records are not loaded.
            return objJob;
        }

        /// <summary>
        /// Expansion step that every select result passes through before it reaches the caller. It
        /// returns the same Job unchanged, so results carry only what ToObject mapped.
        /// </summary>
        private static Job LoadObject(Job job)
        {
            return job;
        }

        /// <summary>
        /// Runs LoadObject over each job and collects the results in a new list, keeping the input
        /// order. An empty input gives an empty list.
        /// </summary>
        private static List<Job> LoadObjects(List<Job> jobs)
        {
            var objJobs = new List<Job>();
            foreach (var objJob in jobs)
            {
                // Whatever LoadObject returns is what the caller sees. A different object returned
                // there would replace the mapped one in the list.
                objJobs.Add(LoadObject(objJob));
            }
            return objJobs;
        }
        #endregion
    }
}
