/*
 * Maps rows of the Activity table to Activity objects holding a date, integer references to a
 * user, type, customer, job and equipment, and free-text details. Each public method opens and
 * disposes its own connection, composes SQL from the static column-name fields and binds values
 * through AddParameter. Reads go row by row through ToObject, which converts each non-NULL column
 * from its string form, and then through LoadObject or LoadObjects. Writes return whether the
 * database reported at least one affected row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class Activitys : DataAccessObject
    {
        /// <summary>
        /// Each column name is used in the INSERT column list, the UPDATE SET list and ToObject's
        /// lookups, so adding a column means changing all three along with the matching
        /// AddParameter calls.
        /// </summary>
        static string _tableName = "Activity";
        static string _ID = "ID";
        static string _ActivityDate = "ActivityDate";
        static string _ActivityUser = "ActivityUser";
        static string _ActivityType = "ActivityType";
        static string _CustomerID = "CustomerID";
        static string _JobID = "JobID";
        static string _EquipID = "EquipID";
        static string _Details = "Details";

        /// <summary>
        /// The SQL has no ORDER BY, so row order is whatever the database returns; an empty table
        /// yields an empty list.
        /// </summary>
        public static List<Activity> SelectAll()
        {
            List<Activity> activitys = new List<Activity>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();

                // The reader is used up inside the using block, before the connection is disposed.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitys.Add(ToObject(reader));
                }
            }
            return LoadObjects(activitys);

        }

        /// <summary>
        /// Returns one activity by key, or null when the ID left after reading is not positive.
        /// </summary>
        public static Activity SelectById(int id)
        {
            Activity activity = new Activity();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                // Each row read replaces activity, so the last of several matches wins; with no
                // rows, the constructor-made object remains and its ID decides the null check
                // below.
                while (reader.Read())
                {
                    activity = ToObject(reader);
                }
            }
            if (activity.ID > 0)
                return LoadObject(activity);
            return null;

        }

        public static List<Activity> SelectBy(Constants.ActivityFields fieldName, object value)
        {
            List<Activity> activitys = new List<Activity>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitys);
        }

        public static List<Activity> SelectBy(Constants.ActivityFields fieldName, string operatorType, object value)
        {
            List<Activity> activitys = new List<Activity>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitys);
        }

        /// <summary>
        /// The sort column comes from an enum member name too, with the database's default
        /// ascending order.
        /// </summary>
        public static List<Activity> SelectBy(Constants.ActivityFields fieldName, object value, Constants.ActivityFields sortField)
        {
            List<Activity> activitys = new List<Activity>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitys);
        }

        public static List<Activity> SelectBy(Constants.ActivityFields fieldName,  string operatorType, object value, Constants.ActivityFields sortField)
        {
            List<Activity> activitys = new List<Activity>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    activitys.Add(ToObject(reader));
                }
            }

            return LoadObjects(activitys);
        }

        public static bool Insert(ref Activity activity)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName
                        + " (" + _ActivityDate
                        + ", " + _ActivityUser
                        + ", " + _ActivityType
                        + ", " + _CustomerID
                        + ", " + _JobID
                        + ", " + _EquipID
                        + ", " + _Details
                        + ") VALUES (@ActivityDate, @ActivityUser, @ActivityType, @CustomerID, @JobID, @EquipID, @Details) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ActivityDate", activity.ActivityDate);
                AddParameter(cmd, "ActivityUser", activity.ActivityUser);
                AddParameter(cmd, "ActivityType", activity.ActivityType);
                AddParameter(cmd, "CustomerID", activity.CustomerID);
                AddParameter(cmd, "JobID", activity.JobID);
                AddParameter(cmd, "EquipID", activity.EquipID);
                AddParameter(cmd, "Details", activity.Details);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The output parameter is captured before execution so its Value can be read once
                // ExecuteNonQuery has filled it.
                IDataParameter outParameter = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // Unboxing to int throws InvalidCastException if the output holds DBNull;
                // otherwise the caller's object carries the new ID through ref.
                activity.ID = (int)outParameter.Value;

            }

            // The count comes from the INSERT, so one inserted row gives true.
            return result > 0;
        }

        /// <summary>
        /// Writes all seven data columns, so each stored value is replaced by whatever the object
        /// currently holds; only the row with the matching ID changes, and if none matches the
        /// result is false.
        /// </summary>
        public static bool Update(Activity activity)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET "
                            + _ActivityDate + "=@ActivityDate, "
                            + _ActivityUser + "=@ActivityUser, "
                            + _ActivityType + "=@ActivityType, "
                            + _CustomerID + "=@CustomerID, "
                            + _JobID + "=@JobID, "
                            + _EquipID + "=@EquipID, "
                            + _Details + "=@Details WHERE "
                            + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", activity.ID);
                AddParameter(cmd, "ActivityDate", activity.ActivityDate);
                AddParameter(cmd, "ActivityUser", activity.ActivityUser);
                AddParameter(cmd, "ActivityType", activity.ActivityType);
                AddParameter(cmd, "CustomerID", activity.CustomerID);
                AddParameter(cmd, "JobID", activity.JobID);
                AddParameter(cmd, "EquipID", activity.EquipID);
                AddParameter(cmd, "Details", activity.Details);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Deletes by activity.ID alone, ignoring the other properties; false means no row had that
        /// ID.
        /// </summary>
        public static bool Delete(Activity activity)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", activity.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Each column is turned to a string and parsed back, ActivityDate with DateTime.Parse and
        /// the ID columns with Int32.Parse. ToString and Parse both use the current culture, so the
        /// date text round-trips within one process. A NULL ID makes Int32.Parse("") throw
        /// FormatException, while NULL in any other column leaves that property at its default.
        /// </summary>
        private static Activity ToObject(IDataReader reader)
        {
            Activity activity = new Activity();
            activity.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_ActivityDate] != DBNull.Value) activity.ActivityDate = DateTime.Parse(reader[_ActivityDate].ToString());
            if (reader[_ActivityUser] != DBNull.Value) activity.ActivityUser = Int32.Parse(reader[_ActivityUser].ToString());
            if (reader[_ActivityType] != DBNull.Value) activity.ActivityType = Int32.Parse(reader[_ActivityType].ToString());
            if (reader[_CustomerID] != DBNull.Value) activity.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
            if (reader[_JobID] != DBNull.Value) activity.JobID = Int32.Parse(reader[_JobID].ToString());
            if (reader[_EquipID] != DBNull.Value) activity.EquipID = Int32.Parse(reader[_EquipID].ToString());
            if (reader[_Details] != DBNull.Value) activity.Details = reader[_Details].ToString();
            return activity;
        }

        /// <summary>
        /// Returns the activity unchanged; since every read passes through here, anything added
        /// applies to all query results.
        /// </summary>
        private static Activity LoadObject(Activity activity)
        {
            return activity;

        }

        /// <summary>
        /// Copies the references into a fresh list in the same order; an empty input gives an empty
        /// result.
        /// </summary>
        private static List<Activity> LoadObjects(List<Activity> activitys)
        {
            List<Activity> _Activitys = new List<Activity>();
            foreach (Activity item in activitys)
            {
                _Activitys.Add(LoadObject(item));
            }
            return _Activitys;
        }
    }
}
