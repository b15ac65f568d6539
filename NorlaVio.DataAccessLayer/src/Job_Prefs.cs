/*
 * Maps rows of the Job_Prefs table to Job_Pref objects and back. Every read method follows the
 * same path: open a new connection, build a SELECT from the static column-name strings, turn each
 * row into a Job_Pref with ToObject, then pass the results through LoadObject or LoadObjects
 * before returning. Insert and Update bind each Job_Pref property to a named parameter of the same
 * name. Insert writes the database-generated key back into the caller's object, and Update and
 * Delete find their row by that key. The only shared state is the set of static table and column
 * names, which the SQL text and the reader lookups both depend on.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using DotNetHelpers.UltimateImageResizer;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static and each call opens and disposes its own connection inside a using
    /// block, so nothing is held between calls and separate calls are not grouped into one
    /// transaction.
    /// </summary>
    public class Job_Prefs : DataAccessObject
    {
        #region Variable Declaration

        /// <summary>
        /// Concatenated into every query below, so it must match the database table name exactly.
        /// </summary>
        private static string _tableName = "Job_Prefs";

        /// <summary>
        /// Primary key column. SelectById, Update and Delete look rows up by it, and Insert leaves
        /// it out of the column list because the database generates it.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Each column-name string serves twice: it is placed in the SQL text and used as the key
        /// for reader lookups in ToObject. Renaming a column means changing both the database and
        /// the matching string.
        /// </summary>
        private static string _TradingAs = "TradingAs";
        private static string _LastJobNum = "LastJobNum";
        private static string _LastJobDate = "LastJobDate";
        private static string _JobPrefix = "JobPrefix";
        private static string _AutoJobNum = "AutoJobNum";
        private static string _JobIsTask = "JobIsTask";
        private static string _RoundHours = "RoundHours";
        private static string _DefaultRate = "DefaultRate";
        private static string _BillingInterval = "BillingInterval";
        private static string _AutoEscalate = "AutoEscalate";
        private static string _EscalateRate = "EscalateRate";
        private static string _TATTarget = "TATTarget";
        private static string _FTFTarget = "FTFTarget";
        private static string _RRUWTarget = "RRUWTarget";
        private static string _AutoEmail = "AutoEmail";
        private static string _EveryChange = "EveryChange";
        private static string _ClientNotif = "ClientNotif";
        private static string _CustNotif = "CustNotif";
        private static string _SuperNotif = "SuperNotif";
        private static string _TechNotif = "TechNotif";
        private static string _OrderLimit = "OrderLimit";
        private static string _DefaultOrderNote = "DefaultOrderNote";
        private static string _GoodsTime = "GoodsTime";
        private static string _JobConditions = "JobConditions";
        private static string _JobForm = "JobForm";
        private static string _TaskUpdatesJob = "TaskUpdatesJob";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
        private static string _UnifyInspectionJobs = "UnifyInspectionJobs";
        private static string _ShowThresholdOnly = "ShowThresholdOnly";
        private static string _ShowAllPartsOrdering = "ShowAllPartsOrdering";
        private static string _NewJobStatus = "NewJobStatus";
        private static string _EnforcePartsPOs = "EnforcePartsPOs";
        private static string _CheckPartStocks = "CheckPartStocks";
        private static string _DefaultTab = "DefaultTab";
        /// <summary>
        /// Insert and Update list UseSWMS before FillAddressPriority. That order has no effect,
        /// because each column is paired with its own named parameter rather than matched by
        /// position.
        /// </summary>
        private static string _FillAddressPriority = "FillAddressPriority";
        private static string _UseSWMS = "UseSWMS";

        #endregion

        #region Methods

        /// <summary>
        /// Returns a generic list of all the records contained in Job_Prefs
        /// </summary>
        /// <returns>Generic List<Job_Pref></returns>
        public static List<Job_Pref> SelectAll()
        {
            // Starts empty, so a table with no rows produces an empty list rather than null.
            List<Job_Pref> objects = new List<Job_Pref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // No ORDER BY is given, so rows come back in whatever order the database chooses.
                string query = "SELECT * FROM " + Job_Prefs._tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                // ToObject reads the current row, and one Job_Pref is added per row.
                while (dr.Read())
                {
                    objects.Add(ToObject(dr));
                }
            }
            // The reader and its connection are closed when the using block ends. By this point
            // every row is already copied into plain objects, so closing is fine.
            return Job_Prefs.LoadObjects(objects);
        }

        /// <summary>
        /// Gets the appropriate Job_Pref object based on the id parameter.
        /// </summary>
        /// <param name="id">id of the object</param>
        /// <returns></returns>
        public static Job_Pref SelectById(int id)
        {
            // Serves as a placeholder. If no row matches, it keeps whatever ID a new Job_Pref
            // starts with, and the ID check below decides the result.
            Job_Pref job_pref = new Job_Pref();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The id is bound as a parameter rather than put into the SQL text. The query text
                // never changes and only the value varies.
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", Job_Prefs._tableName,  Job_Prefs._ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                // If several rows shared an ID, each would overwrite the last and only the final
                // row would be kept.
                while (dr.Read())
                {
                    job_pref = ToObject(dr);
                }
            }

            // A found row with ID 1 returns that object. No match, or a row whose ID is zero or
            // negative, returns null instead of an empty object.
            if (job_pref.ID > 0)
                return Job_Prefs.LoadObject(job_pref);
            else
                return null;
        }

                /// <summary>
        /// Gets the Job_Pref object that matches the passed parameters.
        /// </summary>
        /// <returns>Job_Pref</returns>
        public static List<Job_Pref> SelectBy(Job_PrefFields fieldName, object value)
        {
            List<Job_Pref> objects = new List<Job_Pref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // fieldName is an enum, and concatenating it inserts the member's name. Each
                // Job_PrefFields member name must therefore equal a real column name. Only the
                // compared value goes in as a parameter.
                string query = "SELECT * FROM " + Job_Prefs._tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);

                // The compared value is bound as the single parameter and never appears in the SQL
                // text. An empty match returns an empty list.
                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    objects.Add(ToObject(dr));
                }
            }

            return Job_Prefs.LoadObjects(objects);
        }
        
        /// <summary>
        /// Gets the Job_Pref object that matches the passed parameters.
        /// NOTE: This method takes in the SQL operator type.
        /// </summary>
        /// <returns>Job_Pref</returns>
        public static List<Job_Pref> SelectBy(Job_PrefFields fieldName, string operatorType, object value)
        {
            List<Job_Pref> objects = new List<Job_Pref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The text CheckOperator returns for operatorType goes between the column name and
                // @value. This lets callers compare with something other than equality while the
                // value stays parameterised.
                string query = "SELECT * FROM " + Job_Prefs._tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    objects.Add(ToObject(dr));
                }
            }

            return Job_Prefs.LoadObjects(objects);
        }

        /// <summary>
        /// Gets the ORDER BY Job_Pref objects that match the passed parameters.
        /// </summary>
        /// <returns>List<Job_Pref></returns>
        public static List<Job_Pref> SelectBy(Job_PrefFields fieldName, object value, Job_PrefFields sortField)
        {
            List<Job_Pref> objects = new List<Job_Pref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Sorting uses the enum name of sortField with no direction, so the database's
                // default ascending order applies. For example, if fieldName and sortField had
                // names JobForm and TradingAs, the text would be SELECT * FROM Job_Prefs WHERE
                // JobForm = @value ORDER BY TradingAs.
                string query = "SELECT * FROM " + Job_Prefs._tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    objects.Add(ToObject(dr));
                }
            }

            return Job_Prefs.LoadObjects(objects);
        }
        /// <summary>
        /// Gets the ORDER BY Job_Pref objects that match the passed parameters.
        /// NOTE: This method takes in the SQL operator type.
        /// </summary>
        /// <returns>List<Job_Pref></returns>
        public static List<Job_Pref> SelectBy(Job_PrefFields fieldName, string operatorType, object value, Job_PrefFields sortField)
        {
            List<Job_Pref> objects = new List<Job_Pref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines both variants. The operator comes from CheckOperator, and the result is
                // ordered by sortField.
                string query = "SELECT * FROM " + Job_Prefs._tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    objects.Add(ToObject(dr));
                }
            }

            return Job_Prefs.LoadObjects(objects);
        }


        /// <summary>
        /// Inserts a record into the Job_Prefs table.
        /// </summary>
        /// <returns></returns>
        public static bool Insert(ref Job_Pref job_pref)
        {
            // Stays zero if execution throws before assignment. In that case the exception
            // propagates and there is no false return value.
            int recordsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Thirty-seven columns are listed here, paired with parameters of the same names
                // in the same order. The batch ends with SET @ID = SCOPE_IDENTITY(), which copies
                // the identity generated by this INSERT into the output parameter. An insert made
                // elsewhere, such as by a trigger, is not picked up.
                string query = "INSERT INTO " + Job_Prefs._tableName + " ("
                    + Job_Prefs._TradingAs + ", "
                    + Job_Prefs._LastJobNum + ", "
                    + Job_Prefs._LastJobDate + ", "
                    + Job_Prefs._JobPrefix + ", "
                    + Job_Prefs._AutoJobNum + ", "
                    + Job_Prefs._JobIsTask + ", "
                    + Job_Prefs._RoundHours + ", "
                    + Job_Prefs._DefaultRate + ", "
                    + Job_Prefs._BillingInterval + ", "
                    + Job_Prefs._AutoEscalate + ", "
                    + Job_Prefs._EscalateRate + ", "
                    + Job_Prefs._TATTarget + ", "
                    + Job_Prefs._FTFTarget + ", "
                    + Job_Prefs._RRUWTarget + ", "
                    + Job_Prefs._AutoEmail + ", "
                    + Job_Prefs._EveryChange + ", "
                    + Job_Prefs._ClientNotif + ", "
                    + Job_Prefs._CustNotif + ", "
                    + Job_Prefs._SuperNotif + ", "
                    + Job_Prefs._TechNotif + ", "
                    + Job_Prefs._OrderLimit + ", "
                    + Job_Prefs._DefaultOrderNote + ", "
                    + Job_Prefs._GoodsTime + ", "
                    + Job_Prefs._JobConditions + ", "
                    + Job_Prefs._JobForm + ", "
                    + Job_Prefs._TaskUpdatesJob + ", "
                    + Job_Prefs._UpdateUser + ", "
                    + Job_Prefs._Updated + ", "
                    + Job_Prefs._UnifyInspectionJobs + ", "
                    + Job_Prefs._ShowThresholdOnly + ", "
                    + Job_Prefs._ShowAllPartsOrdering + ", "
                    + Job_Prefs._NewJobStatus + ", "
                    + Job_Prefs._EnforcePartsPOs + ", "
                    + Job_Prefs._CheckPartStocks + ", "
                    + Job_Prefs._DefaultTab + ", "
                    + Job_Prefs._UseSWMS + ", "
                    + Job_Prefs._FillAddressPriority + ") VALUES ("
                    + "@TradingAs, "
                    + "@LastJobNum, "
                    + "@LastJobDate, "
                    + "@JobPrefix, "
                    + "@AutoJobNum, "
                    + "@JobIsTask, "
                    + "@RoundHours, "
                    + "@DefaultRate, "
                    + "@BillingInterval, "
                    + "@AutoEscalate, "
                    + "@EscalateRate, "
                    + "@TATTarget, "
                    + "@FTFTarget, "
                    + "@RRUWTarget, "
                    + "@AutoEmail, "
                    + "@EveryChange, "
                    + "@ClientNotif, "
                    + "@CustNotif, "
                    + "@SuperNotif, "
                    + "@TechNotif, "
                    + "@OrderLimit, "
                    + "@DefaultOrderNote, "
                    + "@GoodsTime, "
                    + "@JobConditions, "
                    + "@JobForm, "
                    + "@TaskUpdatesJob, "
                    + "@UpdateUser, "
                    + "@Updated, "
                    + "@UnifyInspectionJobs, "
                    + "@ShowThresholdOnly, "
                    + "@ShowAllPartsOrdering, "
                    + "@NewJobStatus, "
                    + "@EnforcePartsPOs, "
                    + "@CheckPartStocks, "
                    + "@DefaultTab, "
                    + "@UseSWMS, "
                    + "@FillAddressPriority) " +
                    "SET @ID = SCOPE_IDENTITY();";

                // The command runs both statements, the INSERT and then the SET, in one round
                // trip.
                IDbCommand cmd = DataConnection.Command(conn, query);
                    
                    // Each property is bound under the parameter name used in the VALUES list. A
                    // property added to Job_Pref needs a column name, a VALUES entry and a binding
                    // here, or it is not saved.
                    AddParameter(cmd, "TradingAs", job_pref.TradingAs);
                    AddParameter(cmd, "LastJobNum", job_pref.LastJobNum);
                    AddParameter(cmd, "LastJobDate", job_pref.LastJobDate);
                    AddParameter(cmd, "JobPrefix", job_pref.JobPrefix);
                    AddParameter(cmd, "AutoJobNum", job_pref.AutoJobNum);
                    AddParameter(cmd, "JobIsTask", job_pref.JobIsTask);
                    AddParameter(cmd, "RoundHours", job_pref.RoundHours);
                    AddParameter(cmd, "DefaultRate", job_pref.DefaultRate);
                    AddParameter(cmd, "BillingInterval", job_pref.BillingInterval);
                    AddParameter(cmd, "AutoEscalate", job_pref.AutoEscalate);
                    AddParameter(cmd, "EscalateRate", job_pref.EscalateRate);
                    AddParameter(cmd, "TATTarget", job_pref.TATTarget);
                    AddParameter(cmd, "FTFTarget", job_pref.FTFTarget);
                    AddParameter(cmd, "RRUWTarget", job_pref.RRUWTarget);
                    AddParameter(cmd, "AutoEmail", job_pref.AutoEmail);
                    AddParameter(cmd, "EveryChange", job_pref.EveryChange);
                    AddParameter(cmd, "ClientNotif", job_pref.ClientNotif);
                    AddParameter(cmd, "CustNotif", job_pref.CustNotif);
                    AddParameter(cmd, "SuperNotif", job_pref.SuperNotif);
                    AddParameter(cmd, "TechNotif", job_pref.TechNotif);
                    AddParameter(cmd, "OrderLimit", job_pref.OrderLimit);
                    AddParameter(cmd, "DefaultOrderNote", job_pref.DefaultOrderNote);
                    AddParameter(cmd, "GoodsTime", job_pref.GoodsTime);
                    AddParameter(cmd, "JobConditions", job_pref.JobConditions);
                    AddParameter(cmd, "JobForm", job_pref.JobForm);
                    AddParameter(cmd, "TaskUpdatesJob", job_pref.TaskUpdatesJob);
                    AddParameter(cmd, "UpdateUser", job_pref.UpdateUser);
                    AddParameter(cmd, "Updated", job_pref.Updated);
                    AddParameter(cmd, "UnifyInspectionJobs", job_pref.UnifyInspectionJobs);
                    AddParameter(cmd, "ShowThresholdOnly", job_pref.ShowThresholdOnly);
                    AddParameter(cmd, "ShowAllPartsOrdering", job_pref.ShowAllPartsOrdering);
                    AddParameter(cmd, "NewJobStatus", job_pref.NewJobStatus);
                    AddParameter(cmd, "EnforcePartsPOs", job_pref.EnforcePartsPOs);
                    AddParameter(cmd, "CheckPartStocks", job_pref.CheckPartStocks);
                    AddParameter(cmd, "DefaultTab", job_pref.DefaultTab);
                    AddParameter(cmd, "UseSWMS", job_pref.UseSWMS);
                    AddParameter(cmd, "FillAddressPriority", job_pref.FillAddressPriority);
                    // ID is declared as an Int32 output parameter with no input value. SQL Server
                    // fills it from the SET statement at the end of the batch.
                    AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                    // A reference to the parameter is kept so its value can be read back after
                    // execution.
                    IDataParameter id = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                // Output parameter values are available only after the command has run, which is
                // why ID is read on the next line and not before.
                recordsAffected = cmd.ExecuteNonQuery();
                // Writes the new key into the caller's object, which is why job_pref is passed by
                // ref. A later Update or Delete on the same object then targets the row just
                // inserted.
                job_pref.ID = (int)id.Value;
            }

            // True when the INSERT added a row. The SET statement is not counted toward rows
            // affected.
            return recordsAffected > 0;
        }

        /// <summary>
        /// Updates a record in the Job_Prefs table.
        /// </summary>
        /// <returns></returns>
        public static bool Update(Job_Pref job_pref)
        {
            // Reports whether a row with the given ID existed and was rewritten.
            int recordsAffected = 0;

            // Every column except ID is overwritten. A Job_Pref with unset properties therefore
            // writes their default values over what is stored, so callers normally load the row,
            // change it, then save it.
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Create the command and set its properties
                string query = "UPDATE " + Job_Prefs._tableName + " "
                + "SET "
                    + Job_Prefs._TradingAs + "=@TradingAs, "
                    + Job_Prefs._LastJobNum + "=@LastJobNum, "
                    + Job_Prefs._LastJobDate + "=@LastJobDate, "
                    + Job_Prefs._JobPrefix + "=@JobPrefix, "
                    + Job_Prefs._AutoJobNum + "=@AutoJobNum, "
                    + Job_Prefs._JobIsTask + "=@JobIsTask, "
                    + Job_Prefs._RoundHours + "=@RoundHours, "
                    + Job_Prefs._DefaultRate + "=@DefaultRate, "
                    + Job_Prefs._BillingInterval + "=@BillingInterval, "
                    + Job_Prefs._AutoEscalate + "=@AutoEscalate, "
                    + Job_Prefs._EscalateRate + "=@EscalateRate, "
                    + Job_Prefs._TATTarget + "=@TATTarget, "
                    + Job_Prefs._FTFTarget + "=@FTFTarget, "
                    + Job_Prefs._RRUWTarget + "=@RRUWTarget, "
                    + Job_Prefs._AutoEmail + "=@AutoEmail, "
                    + Job_Prefs._EveryChange + "=@EveryChange, "
                    + Job_Prefs._ClientNotif + "=@ClientNotif, "
                    + Job_Prefs._CustNotif + "=@CustNotif, "
                    + Job_Prefs._SuperNotif + "=@SuperNotif, "
                    + Job_Prefs._TechNotif + "=@TechNotif, "
                    + Job_Prefs._OrderLimit + "=@OrderLimit, "
                    + Job_Prefs._DefaultOrderNote + "=@DefaultOrderNote, "
                    + Job_Prefs._GoodsTime + "=@GoodsTime, "
                    + Job_Prefs._JobConditions + "=@JobConditions, "
                    + Job_Prefs._JobForm + "=@JobForm, "
                    + Job_Prefs._TaskUpdatesJob + "=@TaskUpdatesJob, "
                    + Job_Prefs._UpdateUser + "=@UpdateUser, "
                    + Job_Prefs._Updated + "=@Updated, "
                    + Job_Prefs._UnifyInspectionJobs + "=@UnifyInspectionJobs, "
                    + Job_Prefs._ShowThresholdOnly + "=@ShowThresholdOnly, "
                    + Job_Prefs._ShowAllPartsOrdering + "=@ShowAllPartsOrdering, "
                    + Job_Prefs._NewJobStatus + "=@NewJobStatus, "
                    + Job_Prefs._EnforcePartsPOs + "=@EnforcePartsPOs, "
                    + Job_Prefs._CheckPartStocks + "=@CheckPartStocks, "
                    + Job_Prefs._DefaultTab + "=@DefaultTab, "
                    + Job_Prefs._UseSWMS + "=@UseSWMS, "
                    + Job_Prefs._FillAddressPriority + "=@FillAddressPriority " +
                "WHERE " + Job_Prefs._ID + "=@ID";

                // Parameters are added by name, so ID coming first does not need to match its
                // position in the SQL, where it appears last in the WHERE clause.
                IDbCommand cmd = DataConnection.Command(conn, query);

                // Only the row whose ID matches is changed. An ID of zero, as on an object never
                // inserted, normally matches no row.
                AddParameter(cmd, "ID", job_pref.ID);
                AddParameter(cmd, "TradingAs", job_pref.TradingAs);
                AddParameter(cmd, "LastJobNum", job_pref.LastJobNum);
                AddParameter(cmd, "LastJobDate", job_pref.LastJobDate);
                AddParameter(cmd, "JobPrefix", job_pref.JobPrefix);
                AddParameter(cmd, "AutoJobNum", job_pref.AutoJobNum);
                AddParameter(cmd, "JobIsTask", job_pref.JobIsTask);
                AddParameter(cmd, "RoundHours", job_pref.RoundHours);
                AddParameter(cmd, "DefaultRate", job_pref.DefaultRate);
                AddParameter(cmd, "BillingInterval", job_pref.BillingInterval);
                AddParameter(cmd, "AutoEscalate", job_pref.AutoEscalate);
                AddParameter(cmd, "EscalateRate", job_pref.EscalateRate);
                AddParameter(cmd, "TATTarget", job_pref.TATTarget);
                AddParameter(cmd, "FTFTarget", job_pref.FTFTarget);
                AddParameter(cmd, "RRUWTarget", job_pref.RRUWTarget);
                AddParameter(cmd, "AutoEmail", job_pref.AutoEmail);
                AddParameter(cmd, "EveryChange", job_pref.EveryChange);
                AddParameter(cmd, "ClientNotif", job_pref.ClientNotif);
                AddParameter(cmd, "CustNotif", job_pref.CustNotif);
                AddParameter(cmd, "SuperNotif", job_pref.SuperNotif);
                AddParameter(cmd, "TechNotif", job_pref.TechNotif);
                AddParameter(cmd, "OrderLimit", job_pref.OrderLimit);
                AddParameter(cmd, "DefaultOrderNote", job_pref.DefaultOrderNote);
                AddParameter(cmd, "GoodsTime", job_pref.GoodsTime);
                AddParameter(cmd, "JobConditions", job_pref.JobConditions);
                AddParameter(cmd, "JobForm", job_pref.JobForm);
                AddParameter(cmd, "TaskUpdatesJob", job_pref.TaskUpdatesJob);
                AddParameter(cmd, "UpdateUser", job_pref.UpdateUser);
                AddParameter(cmd, "Updated", job_pref.Updated);
                AddParameter(cmd, "UnifyInspectionJobs", job_pref.UnifyInspectionJobs);
                AddParameter(cmd, "ShowThresholdOnly", job_pref.ShowThresholdOnly);
                AddParameter(cmd, "ShowAllPartsOrdering", job_pref.ShowAllPartsOrdering);
                AddParameter(cmd, "NewJobStatus", job_pref.NewJobStatus);
                AddParameter(cmd, "EnforcePartsPOs", job_pref.EnforcePartsPOs);
                AddParameter(cmd, "CheckPartStocks", job_pref.CheckPartStocks);
                AddParameter(cmd, "DefaultTab", job_pref.DefaultTab);
                AddParameter(cmd, "UseSWMS", job_pref.UseSWMS);
                AddParameter(cmd, "FillAddressPriority", job_pref.FillAddressPriority);

                // Execute Query
                conn.Open();
                // With ID as the key, this is 1 when the row exists and 0 when it does not.
                recordsAffected = cmd.ExecuteNonQuery();
            }

            // False means no row had this ID. Nothing was written, and no exception is raised in
            // that case.
            return recordsAffected > 0;
        }

        /// <summary>
        /// Deletes a record from the Job_Prefs table by its primary key.
        /// </summary>
        /// <param name="job_pref">Job_Pref object</param>
        /// <returns>true if successful; false if not successful</returns>
        public static bool Delete(Job_Pref job_pref)
        {
            // Only job_pref.ID is used, so any other property values on the object are ignored.
            int recordsAffected = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Built the same way as SelectById, with the table and key column names formatted
                // in and the key bound as a parameter.
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", Job_Prefs._tableName, Job_Prefs._ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", job_pref.ID);

                conn.Open();
                recordsAffected = cmd.ExecuteNonQuery();
            }

            // True when a row was removed. Deleting an ID that does not exist, or one already
            // deleted, returns false.
            return recordsAffected > 0;
        }

        #endregion

        #region Helper Methods
        /// <summary>
        /// Takes an IDataReader, fills the corresponding fields in the Job_Pref object, and returns
        /// the newly created Job_Pref object.
        /// </summary>
        private static Job_Pref ToObject(IDataReader reader)
        {
            // Builds a new object for each row. Columns that are DBNull are skipped, so those
            // properties keep the values a new Job_Pref starts with.
            Job_Pref job_pref = new Job_Pref();
			
			// ID is parsed without a DBNull check, on the expectation that the key column always
			// has a value. The text from ToString goes straight to int.Parse.
			job_pref.ID = int.Parse(reader[_ID].ToString());
			// Each column is read by name using the static strings. Every nullable column is
			// checked against DBNull before converting, because DBNull.Value.ToString() gives an
			// empty string, which the Parse calls would reject.
			if(reader[_TradingAs] != System.DBNull.Value)
				job_pref.TradingAs = reader[_TradingAs].ToString();
			if(reader[_LastJobNum] != System.DBNull.Value)
				job_pref.LastJobNum = reader[_LastJobNum].ToString();
			// The value is turned into text and parsed back to DateTime. The round trip relies on
			// ToString and DateTime.Parse using the same current culture.
			if(reader[_LastJobDate] != System.DBNull.Value)
				job_pref.LastJobDate = DateTime.Parse(reader[_LastJobDate].ToString());
			if(reader[_JobPrefix] != System.DBNull.Value)
				job_pref.JobPrefix = reader[_JobPrefix].ToString();
			// A bit column read through the reader is a bool, and its ToString gives True or
			// False, which bool.Parse accepts.
			if(reader[_AutoJobNum] != System.DBNull.Value)
				job_pref.AutoJobNum = bool.Parse(reader[_AutoJobNum].ToString());
			if(reader[_JobIsTask] != System.DBNull.Value)
				job_pref.JobIsTask = bool.Parse(reader[_JobIsTask].ToString());
			if(reader[_RoundHours] != System.DBNull.Value)
				job_pref.RoundHours = bool.Parse(reader[_RoundHours].ToString());
			// Decimal columns also go through text. For example, 85.50 becomes the string 85.50
			// and then decimal 85.50 under a culture that uses a dot separator.
			if(reader[_DefaultRate] != System.DBNull.Value)
				job_pref.DefaultRate = decimal.Parse(reader[_DefaultRate].ToString());
			if(reader[_BillingInterval] != System.DBNull.Value)
				job_pref.BillingInterval = int.Parse(reader[_BillingInterval].ToString());
			if(reader[_AutoEscalate] != System.DBNull.Value)
				job_pref.AutoEscalate = bool.Parse(reader[_AutoEscalate].ToString());
			if(reader[_EscalateRate] != System.DBNull.Value)
				job_pref.EscalateRate = decimal.Parse(reader[_EscalateRate].ToString());
			if(reader[_TATTarget] != System.DBNull.Value)
				job_pref.TATTarget = decimal.Parse(reader[_TATTarget].ToString());
			if(reader[_FTFTarget] != System.DBNull.Value)
				job_pref.FTFTarget = decimal.Parse(reader[_FTFTarget].ToString());
			if(reader[_RRUWTarget] != System.DBNull.Value)
				job_pref.RRUWTarget = decimal.Parse(reader[_RRUWTarget].ToString());
			if(reader[_AutoEmail] != System.DBNull.Value)
				job_pref.AutoEmail = bool.Parse(reader[_AutoEmail].ToString());
			if(reader[_EveryChange] != System.DBNull.Value)
				job_pref.EveryChange = bool.Parse(reader[_EveryChange].ToString());
			if(reader[_ClientNotif] != System.DBNull.Value)
				job_pref.ClientNotif = bool.Parse(reader[_ClientNotif].ToString());
			if(reader[_CustNotif] != System.DBNull.Value)
				job_pref.CustNotif = bool.Parse(reader[_CustNotif].ToString());
			if(reader[_SuperNotif] != System.DBNull.Value)
				job_pref.SuperNotif = bool.Parse(reader[_SuperNotif].ToString());
			if(reader[_TechNotif] != System.DBNull.Value)
				job_pref.TechNotif = bool.Parse(reader[_TechNotif].ToString());
			if(reader[_OrderLimit] != System.DBNull.Value)
				job_pref.OrderLimit = decimal.Parse(reader[_OrderLimit].ToString());
			if(reader[_DefaultOrderNote] != System.DBNull.Value)
				job_pref.DefaultOrderNote = reader[_DefaultOrderNote].ToString();
			if(reader[_GoodsTime] != System.DBNull.Value)
				job_pref.GoodsTime = int.Parse(reader[_GoodsTime].ToString());
			if(reader[_JobConditions] != System.DBNull.Value)
				job_pref.JobConditions = reader[_JobConditions].ToString();
			if(reader[_JobForm] != System.DBNull.Value)
				job_pref.JobForm = int.Parse(reader[_JobForm].ToString());
			if(reader[_TaskUpdatesJob] != System.DBNull.Value)
				job_pref.TaskUpdatesJob = bool.Parse(reader[_TaskUpdatesJob].ToString());
			if(reader[_UpdateUser] != System.DBNull.Value)
				job_pref.UpdateUser = reader[_UpdateUser].ToString();
			if(reader[_Updated] != System.DBNull.Value)
				job_pref.Updated = DateTime.Parse(reader[_Updated].ToString());
			if(reader[_UnifyInspectionJobs] != System.DBNull.Value)
				job_pref.UnifyInspectionJobs = bool.Parse(reader[_UnifyInspectionJobs].ToString());
			if(reader[_ShowThresholdOnly] != System.DBNull.Value)
				job_pref.ShowThresholdOnly = bool.Parse(reader[_ShowThresholdOnly].ToString());
			if(reader[_ShowAllPartsOrdering] != System.DBNull.Value)
				job_pref.ShowAllPartsOrdering = bool.Parse(reader[_ShowAllPartsOrdering].ToString());
			if(reader[_NewJobStatus] != System.DBNull.Value)
				job_pref.NewJobStatus = int.Parse(reader[_NewJobStatus].ToString());
			// CheckPartStocks is read before EnforcePartsPOs. Order does not matter here, because
			// each lookup uses its column name, not its position.
			if(reader[_CheckPartStocks] != System.DBNull.Value)
				job_pref.CheckPartStocks = bool.Parse(reader[_CheckPartStocks].ToString());
			if(reader[_EnforcePartsPOs] != System.DBNull.Value)
				job_pref.EnforcePartsPOs = bool.Parse(reader[_EnforcePartsPOs].ToString());
			if(reader[_DefaultTab] != System.DBNull.Value)
				job_pref.DefaultTab = reader[_DefaultTab].ToString();
			if(reader[_UseSWMS] != System.DBNull.Value)
				job_pref.UseSWMS = bool.Parse(reader[_UseSWMS].ToString());
            // Reads the last column. Any column selected by SELECT * that has no lookup here is
            // simply ignored.
            if(reader[_FillAddressPriority] != System.DBNull.Value)
                job_pref.FillAddressPriority = int.Parse(reader[_FillAddressPriority].ToString());
            
            // Returned without further loading. The Select methods pass the result through
            // LoadObject or LoadObjects.
            return job_pref;
        }

        /// <summary>
        /// This method handles the loading of a single object.  Most of the time it
        /// acts as a passthrough to return the object.  However, if necessary, you can 
        /// specify loading of child objects or other operations here before returning the object.
        /// </summary>
        /// <param name="job_pref"></param>
        /// <returns></returns>
        private static Job_Pref LoadObject(Job_Pref job_pref)
        {
            // Returns the same instance unchanged, so every Select result is exactly what ToObject
            // built.
            return job_pref;
        }

        /// <summary>
        /// This method handles the loading of all objects that were returned by ToObject.
        /// If necessary, you can specify loading of child objects or other operations here 
        /// before returning the generic list.
        /// </summary>
        /// <param name="job_prefs"></param>
        /// <returns></returns>
        private static List<Job_Pref> LoadObjects(List<Job_Pref> job_prefs)
        {
            // A new list is built, so the returned list is a different instance from the one
            // passed in. An empty input yields an empty list.
            List<Job_Pref> _job_prefs = new List<Job_Pref>();
            foreach (Job_Pref job_pref in job_prefs)
            {
                // Each item is run through LoadObject, so any per-object loading added there also
                // applies to the list results of SelectAll and SelectBy.
                _job_prefs.Add(LoadObject(job_pref));
            }
            return _job_prefs;
        }
        #endregion
    }
}
