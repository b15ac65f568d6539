/*
 * Reads and writes rows of the Notifications table, mapping each row to a Notification entity.
 * Each public method opens its own connection through DataConnection, assembles SQL from the
 * column-name fields, binds values with the inherited AddParameter and executes the command. Read
 * methods collect rows via ToObject and hand the list to LoadObjects. Write methods report whether
 * any row changed, and Insert also returns the new identity through its ref argument. Insert,
 * Update and ToObject name the same seven data columns, so a schema change must be made in all of
 * them together with the fields.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class Notifications : DataAccessObject
    {
        /// <summary>
        /// These strings serve both as SQL identifiers and as reader column keys. They are
        /// concatenated as they stand, so a mismatch with the real table surfaces only when a
        /// statement runs or ToObject indexes the reader.
        /// </summary>
        private static string _tableName = "Notifications";
        private static string _ID = "ID";
        private static string _NotificationType = "NotificationType";
        private static string _NotificationReference = "NotificationReference";
        private static string _NotificationTo = "NotificationTo";
        private static string _NotificationAddress = "NotificationAddress";
        private static string _NotificationDateTime = "NotificationDateTime";
        private static string _Message = "Message";
        private static string _NotificationResponse = "NotificationResponse";
        /// <summary>
        /// Unfiltered and unordered; an empty table gives an empty list, never null.
        /// </summary>
        public static List<Notification> SelectAll()
        {
            var notifications = new List<Notification>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, query);
                connection.Open();
                // All rows are read while the using block keeps the connection open, so the
                // returned entities need no open connection.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    notifications.Add(ToObject(reader));
                }
            }
            return LoadObjects(notifications);
        }

        /// <summary>
        /// Null signals that no row has that ID.
        /// </summary>
        public static Notification SelectById(int id)
        {
            var notification = new Notification();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: id 12 gives "SELECT * FROM Notifications WHERE ID=@ID", with ID bound
                // to 12.
                string query = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows share the ID, later rows replace earlier ones and only the last
                // is returned.
                while (reader.Read())
                {
                    notification = ToObject(reader);
                }
            }
            // The ID check decides the result. A row that was read sets ID from the database,
            // while no row leaves the fresh Notification's own ID; anything not above zero returns
            // null.
            return notification.ID > 0 ? LoadObject(notification) : null;
        }

        /// <summary>
        /// fieldName is turned into text by its enum member name and spliced in as the column, so
        /// NotificationFields members must match column names; only value goes through a parameter.
        /// </summary>
        public static List<Notification> SelectBy(NorlaVio.BusinessEntities.Constants.NotificationFields fieldName, object value)
        {
            var notifications = new List<Notification>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: NotificationType with "Email" gives "... WHERE NotificationType =
                // @value", with @value bound to "Email".
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    notifications.Add(ToObject(reader));
                }
            }
            return LoadObjects(notifications);
        }

        public static List<Notification> SelectBy(NorlaVio.BusinessEntities.Constants.NotificationFields fieldName, string operatorType, object value)
        {
            var notifications = new List<Notification>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    notifications.Add(ToObject(reader));
                }
            }
            return LoadObjects(notifications);
        }

        /// <summary>
        /// Adds ORDER BY sortField with no direction, so rows come back in ascending order of that
        /// column.
        /// </summary>
        public static List<Notification> SelectBy(NorlaVio.BusinessEntities.Constants.NotificationFields fieldName, object value, NorlaVio.BusinessEntities.Constants.NotificationFields sortField)
        {
            var notifications = new List<Notification>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: fieldName NotificationTo with sortField NotificationDateTime gives "...
                // WHERE NotificationTo = @value ORDER BY NotificationDateTime".
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    notifications.Add(ToObject(reader));
                }
            }
            return LoadObjects(notifications);
        }

        /// <summary>
        /// Operator filter plus ascending sort; both column names derive from enum members, and
        /// only value is parameterised.
        /// </summary>
        public static List<Notification> SelectBy(NorlaVio.BusinessEntities.Constants.NotificationFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.NotificationFields sortField)
        {
            var notifications = new List<Notification>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    notifications.Add(ToObject(reader));
                }
            }
            return LoadObjects(notifications);
        }

        /// <summary>
        /// ref lets the method store the generated identity back in the caller's variable; the
        /// incoming ID is neither bound nor used.
        /// </summary>
        public static bool Insert(ref Notification notification)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY in the same batch yields the identity created by this INSERT in
                // this scope, unaffected by inserts from other sessions or triggers.
                string query = "INSERT INTO " + _tableName + " (" + _NotificationType + ", " + _NotificationReference + ", " + _NotificationTo + ", " + _NotificationAddress + ", " + _NotificationDateTime + ", " + _Message + ", " + _NotificationResponse + ") VALUES (@NotificationType, @NotificationReference, @NotificationTo, @NotificationAddress, @NotificationDateTime, @Message, @NotificationResponse) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "NotificationType", notification.NotificationType);
                AddParameter(cmd, "NotificationReference", notification.NotificationReference);
                AddParameter(cmd, "NotificationTo", notification.NotificationTo);
                AddParameter(cmd, "NotificationAddress", notification.NotificationAddress);
                AddParameter(cmd, "NotificationDateTime", notification.NotificationDateTime);
                AddParameter(cmd, "Message", notification.Message);
                AddParameter(cmd, "NotificationResponse", notification.NotificationResponse);
                // Output-only parameter that the SET assigns after the insert.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Captured up front so that its Value can be read once execution has filled it.
                var parameter = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
                // Runs only after ExecuteNonQuery returns; if the statement throws, ID is left as
                // the caller passed it.
                notification.ID = (int)parameter.Value;
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Every data column is rewritten from the entity, so null or default properties overwrite
        /// stored values. The row is chosen by ID, which is itself not changed.
        /// </summary>
        public static bool Update(Notification notification)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _NotificationType + "=@NotificationType, " + _NotificationReference + "=@NotificationReference, " + _NotificationTo + "=@NotificationTo, " + _NotificationAddress + "=@NotificationAddress, " + _NotificationDateTime + "=@NotificationDateTime, " + _Message + "=@Message, " + _NotificationResponse + "=@NotificationResponse WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", notification.ID);
                AddParameter(cmd, "NotificationType", notification.NotificationType);
                AddParameter(cmd, "NotificationReference", notification.NotificationReference);
                AddParameter(cmd, "NotificationTo", notification.NotificationTo);
                AddParameter(cmd, "NotificationAddress", notification.NotificationAddress);
                AddParameter(cmd, "NotificationDateTime", notification.NotificationDateTime);
                AddParameter(cmd, "Message", notification.Message);
                AddParameter(cmd, "NotificationResponse", notification.NotificationResponse);
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            // False means no row had that ID.
            return rowAffected > 0;
        }

        /// <summary>
        /// Looks only at notification.ID; a false result means nothing matched.
        /// </summary>
        public static bool Delete(Notification notification)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", notification.ID);
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Turns the current reader row into a Notification. ID is parsed without a DBNull check
        /// and must be present. The other columns are skipped when null, leaving whatever a new
        /// Notification holds.
        /// </summary>
        private static Notification ToObject(IDataReader reader)
        {
            var item = new Notification();
            // The value is converted via ToString and then int.Parse; for example, 12 becomes "12"
            // and then 12.
            item.ID = (int.Parse(reader[_ID].ToString()));
            if (reader[_NotificationType] != DBNull.Value)
            {
                // Text columns are stored exactly as ToString returns them, with no trimming or
                // parsing.
                item.NotificationType = (reader[_NotificationType].ToString());
            }
            if (reader[_NotificationReference] != DBNull.Value)
            {
                item.NotificationReference = (reader[_NotificationReference].ToString());
            }
            if (reader[_NotificationTo] != DBNull.Value)
            {
                item.NotificationTo = (reader[_NotificationTo].ToString());
            }
            if (reader[_NotificationAddress] != DBNull.Value)
            {
                item.NotificationAddress = (reader[_NotificationAddress].ToString());
            }
            if (reader[_NotificationDateTime] != DBNull.Value)
            {
                // Converted through a string, so DateTime.Parse reads the format that ToString
                // wrote under the current culture.
                item.NotificationDateTime = (DateTime.Parse(reader[_NotificationDateTime].ToString()));
            }
            if (reader[_Message] != DBNull.Value)
            {
                item.Message = (reader[_Message].ToString());
            }
            if (reader[_NotificationResponse] != DBNull.Value)
            {
                item.NotificationResponse = (reader[_NotificationResponse].ToString());
            }
            return item;
        }

        /// <summary>
        /// Hands back the same instance; every read path, SelectById included, goes through here.
        /// </summary>
        private static Notification LoadObject(Notification notification)
        {
            return notification;
        }

        /// <summary>
        /// Copies entities into a new list via LoadObject, keeping instances and order; an empty
        /// input gives an empty list.
        /// </summary>
        private static List<Notification> LoadObjects(List<Notification> notifications)
        {
            var items = new List<Notification>();
            foreach (Notification item in notifications)
            {
                items.Add(LoadObject(item));
            }
            return items;
        }
    }
}
