/*
 * Reads and writes rows of the ActivityType table, turning each row into an ActivityType with an
 * integer ID and an optional Description. Each public method opens its own connection from
 * DataConnection inside a using block. It builds SQL from the static column-name fields, binds
 * values through the inherited AddParameter and runs the command before the connection is
 * disposed. Query results pass through ToObject and then LoadObject or LoadObjects, while the
 * insert, update and delete methods report success as a positive affected-row count.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class ActivityTypes : DataAccessObject
    {
        /// <summary>
        /// These names build the SQL text and also look up reader columns in ToObject, so changing
        /// one value changes both the queries and the row mapping.
        /// </summary>
        static string _tableName = "ActivityType";
        static string _ID = "ID";
        static string _Description = "Description";

        /// <summary>
        /// The SQL has no ORDER BY, so rows come back in whatever order the database yields them;
        /// an empty table gives an empty list, not null.
        /// </summary>
        public static List<ActivityType> SelectAll()
        {
            List<ActivityType> activitytypes = new List<ActivityType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();

                // Rows are read while the connection is still open, and the list is complete
                // before the using block disposes the connection.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(activitytypes);

        }

        /// <summary>
        /// Looks up one row by key and returns null when the lookup yields no usable ID.
        /// </summary>
        public static ActivityType SelectById(int id)
        {
            ActivityType activitytype = new ActivityType();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                // Each row read overwrites activitytype, so if several rows matched, the last one
                // read is kept.
                while (reader.Read())
                {
                    activitytype = ToObject(reader);
                }
            }
            // When no row is read, activitytype is still the object constructed above, so the
            // result depends on the ID its constructor leaves; an ID of 0 or below gives null, and
            // so does a stored ID that is not positive.
            if (activitytype.ID > 0)
                return LoadObject(activitytype);
            return null;

        }

        public static List<ActivityType> SelectBy(Constants.ActivityTypeFields fieldName, object value)
        {
            List<ActivityType> activitytypes = new List<ActivityType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitytypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitytypes);
        }

        public static List<ActivityType> SelectBy(Constants.ActivityTypeFields fieldName, string operatorType, object value)
        {
            List<ActivityType> activitytypes = new List<ActivityType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitytypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitytypes);
        }

        /// <summary>
        /// The sort column also comes from an enum member name, and no ASC or DESC is written, so
        /// the database's default ascending order applies.
        /// </summary>
        public static List<ActivityType> SelectBy(Constants.ActivityTypeFields fieldName, object value, Constants.ActivityTypeFields sortField)
        {
            List<ActivityType> activitytypes = new List<ActivityType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitytypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitytypes);
        }

        public static List<ActivityType> SelectBy(Constants.ActivityTypeFields fieldName,  string operatorType, object value, Constants.ActivityTypeFields sortField)
        {
            List<ActivityType> activitytypes = new List<ActivityType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitytypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitytypes);
        }

        public static bool Insert(ref ActivityType activitytype)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName
                        + " (" + _Description
                        + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "Description", activitytype.Description);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter reference is taken before execution so its Value can be read after
                // ExecuteNonQuery fills it in.
                IDataParameter outParameter = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // The (int) cast unboxes the output and throws InvalidCastException if it holds
                // DBNull; on success, the new ID reaches the caller through the ref parameter.
                activitytype.ID = (int)outParameter.Value;

            }

            // ExecuteNonQuery returns the number of affected rows, so one inserted row gives true.
            return result > 0;
        }

        /// <summary>
        /// Overwrites Description on the row whose ID matches; if no row has that ID, for instance
        /// for an object never inserted, the result is false.
        /// </summary>
        public static bool Update(ActivityType activitytype)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET "
                            + _Description + "=@Description WHERE "
                            + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", activitytype.ID);
                AddParameter(cmd, "Description", activitytype.Description);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Only activitytype.ID is used, and the method returns false when no row matched it.
        /// </summary>
        public static bool Delete(ActivityType activitytype)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", activitytype.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// ID is converted through its string form, so a NULL ID (whose string is empty) makes
        /// Int32.Parse throw FormatException; a NULL Description is skipped and the property keeps
        /// its default.
        /// </summary>
        private static ActivityType ToObject(IDataReader reader)
        {
            ActivityType activitytype = new ActivityType();
            activitytype.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_Description] != DBNull.Value) activitytype.Description = reader[_Description].ToString();
            return activitytype;
        }

        /// <summary>
        /// Returns its argument unchanged, but every query's result passes through here, so
        /// anything added here applies to all reads.
        /// </summary>
        private static ActivityType LoadObject(ActivityType activitytype)
        {
            return activitytype;

        }

        /// <summary>
        /// Builds a new list holding the same objects in the same order; an empty input gives an
        /// empty list.
        /// </summary>
        private static List<ActivityType> LoadObjects(List<ActivityType> activitytypes)
        {
            List<ActivityType> _ActivityTypes = new List<ActivityType>();
            foreach (ActivityType item in activitytypes)
            {
                _ActivityTypes.Add(LoadObject(item));
            }
            return _ActivityTypes;
        }
    }
}
