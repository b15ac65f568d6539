/*
 * Reads and writes rows of the AuditLog table through ADO.NET interfaces. Each public method opens
 * its own connection from DataConnection, runs one SQL statement, and closes the connection when
 * its using block ends. Select methods map each row with ToObject and pass the results through
 * LoadObjects, which returns them unchanged in a new list. Column names come from the static
 * fields, while filter and sort columns come from the names of AuditLogFields members. Operator
 * strings pass through the ComparisonOperator whitelist before they reach the SQL text, and Insert
 * writes the generated key back into the entity.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Audit log data access
    /// </summary>
    public class AuditLogs: DataAccessObject
    {

        #region Variables

        /// <summary>
        /// Table and column names concatenated into the SQL text and used as reader keys in
        /// ToObject, so each value here must match the real schema.
        /// </summary>
        private static string _tableName = "AuditLog";
        private static string _ID = "ID";
        private static string _ActivityDate = "ActivityDate";
        private static string _ActivityType = "ActivityType";
        private static string _EmpID = "EmpID";
        private static string _WSID = "WSID";

        #endregion


        #region Methods


        /// <summary>
        /// Returns every row in whatever order the database yields, since no ORDER BY is given; an
        /// empty table gives an empty list, not null.
        /// </summary>
        public static List<AuditLog> SelectAll()
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sqlText);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);
        }

        /// <summary>
        /// Select record from the database
        /// </summary>
        public static AuditLog SelectById(int id)
        {
            // The loop keeps only the last row read, so if several rows shared this ID the final
            // one would win; when no row is read, obj keeps the freshly constructed entity.
            AuditLog obj = new AuditLog();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj = ToObject(reader);
                }
            }

            // Only an entity with a positive ID is returned, otherwise the caller gets null, so
            // callers must check for null rather than inspect the ID.
            if (obj.ID > 0)
                return LoadObject(obj);

            return null;
        }

        public static List<AuditLog> SelectBy(Constants.AuditLogFields fieldName, object value)
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Same as the equality filter but with a caller-chosen operator. ComparisonOperator runs
        /// while the SQL text is built, before the connection is opened, so an unsupported operator
        /// throws ArgumentException without reaching the database.
        /// </summary>
        public static List<AuditLog> SelectBy(Constants.AuditLogFields fieldName, string operatorType, object value)
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);
        }


        /// <summary>
        /// Substring search: the value is wrapped in percent signs, so "log" becomes "%log%" and
        /// matches "login" and "catalog". A null value concatenates as empty, giving "%%", which
        /// matches every non-null entry in the column. Percent or underscore characters inside the
        /// value keep their LIKE meaning.
        /// </summary>
        public static List<AuditLog> SelectLike(Constants.AuditLogFields fieldName, object value)
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " LIKE @value";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", "%" + value + "%");

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Equality filter with an ascending ORDER BY on a second column, also named by its enum
        /// member.
        /// </summary>
        public static List<AuditLog> SelectBy(Constants.AuditLogFields fieldName, object value, Constants.AuditLogFields sortField)
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Combines the whitelisted operator with ordering; the operator is checked before the
        /// connection is opened.
        /// </summary>
        public static List<AuditLog> SelectBy(Constants.AuditLogFields fieldName, string operatorType, object value, Constants.AuditLogFields sortField)
        {
            List<AuditLog> obj = new List<AuditLog>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Insert details to database
        /// </summary>
        public static bool Insert(ref AuditLog auditlog)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {

                // The INSERT and the SCOPE_IDENTITY assignment run as one batch, so @ID receives
                // the identity generated by this insert rather than one produced in another scope.
                String sqlText = "INSERT INTO " + _tableName + " (" + _ActivityDate + ", " + _ActivityType + ", " + _EmpID + ", " + _WSID + ") " +
                                 "VALUES (@ActivityDate, @ActivityType, @EmpID, @WSID) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command,"ActivityDate", auditlog.ActivityDate);
                AddParameter(command, "ActivityType", auditlog.ActivityType);
                AddParameter(command, "EmpID", auditlog.EmpID);
                AddParameter(command, "WSID", auditlog.WSID);

                // ID is declared as an output parameter and a handle to it is fetched by name. Its
                // value is only filled in once ExecuteNonQuery has run, which is why it is read
                // afterwards.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter p = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                i = command.ExecuteNonQuery();
                // Writes the generated key into the caller's entity; the cast expects the provider
                // to hand back a boxed int.
                auditlog.ID = (int)p.Value;
            }

            // ExecuteNonQuery reports rows affected, so true means the row was inserted.
            return i > 0;
        }

        /// <summary>
        /// Overwrites all four data columns of the row whose ID matches the entity's, and returns
        /// false when no row has that ID. Properties that ToObject left unset are written back as
        /// whatever defaults the entity holds.
        /// </summary>
        public static bool Update(AuditLog auditlog)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "UPDATE " + _tableName + " SET " +
                                        _ActivityDate + "=@ActivityDate, " +
                                        _ActivityType + "=@ActivityType, " +
                                        _EmpID + "=@EmpID, " +
                                        _WSID + "=@WSID WHERE " +
                                         _ID + "=@ID";


                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "ID", auditlog.ID);
                AddParameter(command, "ActivityDate", auditlog.ActivityDate);
                AddParameter(command, "ActivityType", auditlog.ActivityType);
                AddParameter(command, "EmpID", auditlog.EmpID);
                AddParameter(command, "WSID", auditlog.WSID);

                connection.Open();
                i = command.ExecuteNonQuery();
            }
            return i > 0;
        }

        /// <summary>
        /// Delete records
        /// </summary>
        public static bool Delete(AuditLog auditlog)
        {
            // Only the entity's ID is used to pick the row; false means nothing matched.
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlText);

                AddParameter(command, "ID", auditlog.ID);

                connection.Open();
                i = command.ExecuteNonQuery();
            }

            return i > 0;
        }


        /// <summary>
        /// Whitelist for operators that are concatenated straight into SQL text. Whitespace runs
        /// are collapsed to single spaces and the result is uppercased, so " not   like " becomes
        /// "NOT LIKE" and is accepted. Null becomes empty and, like any unlisted string, raises
        /// ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = string.Join(" ", (operatorType ?? string.Empty).Split(new[] { ' ', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)).ToUpperInvariant();

            switch (op)
            {
                case "=":
                case "<>":
                case "!=":
                case "<":
                case ">":
                case "<=":
                case ">=":
                case "!<":
                case "!>":
                case "LIKE":
                case "NOT LIKE":
                    // The normalized form is returned, not the caller's raw string.
                    return op;
            }

            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Convert table object to class object
        /// </summary>
        private static AuditLog ToObject(IDataReader reader)
        {
            // Reads the current row by column name. ID is required and parsed from its string
            // form, so a NULL ID would fail the parse. Columns holding DBNull are skipped and keep
            // the entity's constructed defaults.
            AuditLog auditlog = new AuditLog();

            auditlog.ID = int.Parse(reader[_ID].ToString());

            if (reader[_ActivityDate] != DBNull.Value)
            {
                // The date goes through its string form and back, and both steps use the current
                // culture's formats.
                auditlog.ActivityDate = DateTime.Parse(reader[_ActivityDate].ToString());
            }

            if (reader[_ActivityType] != DBNull.Value)
            {
                auditlog.ActivityType = reader[_ActivityType].ToString();
            }

            if (reader[_EmpID] != DBNull.Value)
            {
                auditlog.EmpID = int.Parse(reader[_EmpID].ToString());
            }

            if (reader[_WSID] != DBNull.Value)
            {
                auditlog.WSID = int.Parse(reader[_WSID].ToString());
            }



            return auditlog;
        }

        /// <summary>
        /// Returns the same instance unchanged; every select routes its entities through here, so a
        /// per-entity step added here would apply to all of them.
        /// </summary>
        private static AuditLog LoadObject(AuditLog auditlog)
        {
            return auditlog;
        }

        /// <summary>
        /// Builds a new list holding the same instances in the same order; an empty input gives an
        /// empty list.
        /// </summary>
        private static List<AuditLog> LoadObjects(List<AuditLog> auditlogs)
        {
            List<AuditLog> objs = new List<AuditLog>();

            foreach (AuditLog auditlog in auditlogs)
            {
                objs.Add(LoadObject(auditlog));
            }
            return objs;

        }


        #endregion
    }
}
