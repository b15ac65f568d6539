/*
 * Reads and writes Opportunity records in the singular Opportunity table, converting each row to
 * an Opportunity through ToObject and running every statement on a connection opened and disposed
 * within the calling method. The select methods vary only in their WHERE and ORDER BY text: the
 * enum field names become column names, any operator must pass the ComparisonOperator list, and
 * the compared value is bound as @value. Insert returns the database-generated ID through an
 * output parameter and stores it on the object, which Update and Delete then use as their only row
 * key. Each writer reports whether the database affected at least one row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Every member is static, so the class is used without creating an instance.
    /// </summary>
    public class Opportunitys : DataAccessObject
    {
        #region Fields
        /// <summary>
        /// The table name is singular while the class name is plural; these strings go straight
        /// into the SQL and serve as reader keys, so each must match the database column exactly.
        /// </summary>
        static string _tableName = "Opportunity";
        static string _ID = "ID";
        static string _OpportunityType = "OpportunityType";
        static string _VisitDate = "VisitDate";
        static string _EmpID = "EmpID";
        static string _ContactID = "ContactID";
        static string _Notes = "Notes";
        static string _FollowUpDate = "FollowUpDate";
        static string _CustomerID = "CustomerID";
        static string _JobID = "JobID";
        static string _EquipID = "EquipID";
        #endregion

        /// <summary>
        /// Returns all rows without a defined order; an empty table gives an empty list rather than
        /// null.
        /// </summary>
        public static List<Opportunity> SelectAll()
        {
            List<Opportunity> opportunitys = new List<Opportunity>();

            // All rows are converted inside this block, because the reader becomes unusable once
            // the connection is disposed.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunitys.Add(ToObject(reader));
                }
            }

            // The caller gets a new list of the same Opportunity instances.
            return LoadObjects(opportunitys);
        }

        /// <summary>
        /// A missing ID yields null; if several rows matched, the last one read would win.
        /// </summary>
        public static Opportunity SelectById(int id)
        {
            // If the reader returns no row, this unpopulated instance is the one whose ID is
            // tested below.
            Opportunity opportunity = new Opportunity();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OpportunityFields.ID.ToString(), id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunity = ToObject(reader);
                }
            }

            // Only an ID above zero is treated as found, so a row stored with ID 0 would still
            // return null.
            if (opportunity.ID > 0)
            {
                return LoadObject(opportunity);
            }
            else
            {
                return null;
            }
        }

        public static List<Opportunity> SelectBy(NorlaVio.BusinessEntities.Constants.OpportunityFields fieldName, object value)
        {
            List<Opportunity> opportunitys = new List<Opportunity>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(opportunitys);
        }

        /// <summary>
        /// The operator text is normalized by ComparisonOperator before use; for fieldName
        /// FollowUpDate, operatorType "&lt;" and a date value, this returns the opportunities whose
        /// follow-up date is earlier than that date.
        /// </summary>
        public static List<Opportunity> SelectBy(NorlaVio.BusinessEntities.Constants.OpportunityFields fieldName, string operatorType, object value)
        {
            List<Opportunity> opportunitys = new List<Opportunity>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // An unsupported operator throws while the SQL is being built, before the
                // connection is opened.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(opportunitys);
        }

        /// <summary>
        /// Sorts ascending on sortField; for fieldName EmpID, value 7 and sortField VisitDate,
        /// employee 7's opportunities come back earliest visit first.
        /// </summary>
        public static List<Opportunity> SelectBy(NorlaVio.BusinessEntities.Constants.OpportunityFields fieldName, object value, NorlaVio.BusinessEntities.Constants.OpportunityFields sortField)
        {
            List<Opportunity> opportunitys = new List<Opportunity>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(opportunitys);
        }

        /// <summary>
        /// Combines the operator check with sorting; only the value is supplied as a parameter,
        /// while both field names and the checked operator become part of the SQL text.
        /// </summary>
        public static List<Opportunity> SelectBy(NorlaVio.BusinessEntities.Constants.OpportunityFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.OpportunityFields sortField)
        {
            List<Opportunity> opportunitys = new List<Opportunity>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    opportunitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(opportunitys);
        }

        /// <summary>
        /// Inserts the nine data columns and leaves ID to the database. On return the passed object
        /// holds the generated key, and the result is true when at least one row was reported
        /// affected.
        /// </summary>
        public static bool Insert(ref Opportunity opportunity)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() limits the returned identity to this INSERT's scope, so a
                // trigger's own inserts cannot supply the value placed in @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _OpportunityType + ", " + _VisitDate + ", " + _EmpID + ", " + _ContactID + ", " + _Notes + ", " + _FollowUpDate + ", " + _CustomerID + ", " + _JobID + ", " + _EquipID + ") VALUES (@OpportunityType, @VisitDate, @EmpID, @ContactID, @Notes, @FollowUpDate, @CustomerID, @JobID, @EquipID) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OpportunityFields.OpportunityType.ToString(), opportunity.OpportunityType);
                AddParameter(command, Constants.OpportunityFields.VisitDate.ToString(), opportunity.VisitDate);
                AddParameter(command, Constants.OpportunityFields.EmpID.ToString(), opportunity.EmpID);
                AddParameter(command, Constants.OpportunityFields.ContactID.ToString(), opportunity.ContactID);
                AddParameter(command, Constants.OpportunityFields.Notes.ToString(), opportunity.Notes);
                AddParameter(command, Constants.OpportunityFields.FollowUpDate.ToString(), opportunity.FollowUpDate);
                AddParameter(command, Constants.OpportunityFields.CustomerID.ToString(), opportunity.CustomerID);
                AddParameter(command, Constants.OpportunityFields.JobID.ToString(), opportunity.JobID);
                AddParameter(command, Constants.OpportunityFields.EquipID.ToString(), opportunity.EquipID);
                // This output parameter carries the new identity out of the batch; it is added
                // without a value and typed as Int32.
                AddParameter(command, Constants.OpportunityFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);
                // The parameter is captured before execution so that its Value can be read once
                // ExecuteNonQuery has filled it.
                IDataParameter parameter = (IDataParameter)command.Parameters[Constants.OpportunityFields.ID.ToString()];
                connection.Open();
                result = command.ExecuteNonQuery();
                // Storing the new key here is what makes later Update or Delete calls with this
                // object target the inserted row.
                opportunity.ID = (int)parameter.Value;
            }

            return result > 0;
        }

        /// <summary>
        /// Replaces all nine data columns of the row with the matching ID using the object's
        /// current values, unset properties included; false means no row matched.
        /// </summary>
        public static bool Update(Opportunity opportunity)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _OpportunityType + "=@OpportunityType, " + _VisitDate + "=@VisitDate, " + _EmpID + "=@EmpID, " + _ContactID + "=@ContactID, " + _Notes + "=@Notes, " + _FollowUpDate + "=@FollowUpDate, " + _CustomerID + "=@CustomerID, " + _JobID + "=@JobID, " + _EquipID + "=@EquipID WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OpportunityFields.ID.ToString(), opportunity.ID);
                AddParameter(command, Constants.OpportunityFields.OpportunityType.ToString(), opportunity.OpportunityType);
                AddParameter(command, Constants.OpportunityFields.VisitDate.ToString(), opportunity.VisitDate);
                AddParameter(command, Constants.OpportunityFields.EmpID.ToString(), opportunity.EmpID);
                AddParameter(command, Constants.OpportunityFields.ContactID.ToString(), opportunity.ContactID);
                AddParameter(command, Constants.OpportunityFields.Notes.ToString(), opportunity.Notes);
                AddParameter(command, Constants.OpportunityFields.FollowUpDate.ToString(), opportunity.FollowUpDate);
                AddParameter(command, Constants.OpportunityFields.CustomerID.ToString(), opportunity.CustomerID);
                AddParameter(command, Constants.OpportunityFields.JobID.ToString(), opportunity.JobID);
                AddParameter(command, Constants.OpportunityFields.EquipID.ToString(), opportunity.EquipID);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Deletes by ID alone and ignores every other property; returns false when nothing was
        /// removed.
        /// </summary>
        public static bool Delete(Opportunity opportunity)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, Constants.OpportunityFields.ID.ToString(), opportunity.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Builds an Opportunity from the reader's current row. Text columns are copied as strings,
        /// ID-style columns are parsed as int, and dates are parsed from their string form. A
        /// DBNull column leaves the property as the new instance holds it.
        /// </summary>
        static Opportunity ToObject(IDataReader reader)
        {
            Opportunity opportunity = new Opportunity();
            // ID is parsed without a DBNull check, so the query must return a non-null ID for
            // every row.
            opportunity.ID = int.Parse(reader[_ID].ToString());
            if (reader[_OpportunityType] != DBNull.Value)
            {
                opportunity.OpportunityType = reader[_OpportunityType].ToString();
            }
            if (reader[_VisitDate] != DBNull.Value)
            {
                // Both date columns are formatted and reparsed under the current culture, which
                // drops fractional seconds: 14:05:09.500 comes back as 14:05:09.
                opportunity.VisitDate = DateTime.Parse(reader[_VisitDate].ToString());
            }
            if (reader[_EmpID] != DBNull.Value)
            {
                opportunity.EmpID = int.Parse(reader[_EmpID].ToString());
            }
            if (reader[_ContactID] != DBNull.Value)
            {
                opportunity.ContactID = int.Parse(reader[_ContactID].ToString());
            }
            if (reader[_Notes] != DBNull.Value)
            {
                opportunity.Notes = reader[_Notes].ToString();
            }
            if (reader[_FollowUpDate] != DBNull.Value)
            {
                // FollowUpDate follows the same round trip as VisitDate, and a null follow-up date
                // leaves the property as constructed.
                opportunity.FollowUpDate = DateTime.Parse(reader[_FollowUpDate].ToString());
            }
            if (reader[_CustomerID] != DBNull.Value)
            {
                opportunity.CustomerID = int.Parse(reader[_CustomerID].ToString());
            }
            if (reader[_JobID] != DBNull.Value)
            {
                opportunity.JobID = int.Parse(reader[_JobID].ToString());
            }
            if (reader[_EquipID] != DBNull.Value)
            {
                opportunity.EquipID = int.Parse(reader[_EquipID].ToString());
            }
            return opportunity;
        }

        /// <summary>
        /// Returns the same instance unchanged; every read path passes its results through here.
        /// </summary>
        static Opportunity LoadObject(Opportunity opportunity)
        {
            return opportunity;
        }

        /// <summary>
        /// Returns a new list in the same order and of the same length as the input, holding the
        /// same instances.
        /// </summary>
        static List<Opportunity> LoadObjects(List<Opportunity> opportunitys)
        {
            List<Opportunity> opportunityList = new List<Opportunity>();
            foreach (Opportunity item in opportunitys)
            {
                opportunityList.Add(LoadObject(item));
            }
            return opportunityList;
        }

        /// <summary>
        /// Trims and upper-cases the operator and returns it only if it is on the list below, so "
        /// not like " becomes NOT LIKE. Null, empty, or any other text, including two spaces
        /// between NOT and LIKE, throws ArgumentException for operatorType.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = operatorType == null ? null : operatorType.Trim().ToUpperInvariant();
            switch (op)
            {
                // != and <> both mean not equal, and !< and !> are SQL Server's not-less-than and
                // not-greater-than forms.
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=": case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
    }
}
