/*
 * Reads and writes rows of the Components table as Component objects, using static methods that
 * each open, use and dispose their own connection from DataConnection. Each method builds its SQL
 * text from the table and column names held in the fields below, and binds every caller value as a
 * parameter through AddParameter. Read methods turn each row into a Component with ToObject and
 * then pass the results through LoadObject or LoadObjects. Filter columns come from the
 * ComponentFields enum, and filter operators come only from a fixed list. Insert writes the new
 * identity back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    using System.Data;
    using NorlaVio.BusinessEntities;

    public class Components : DataAccessObject
    {
        private static string _tableName = "Components";
        private static string _ID = "ID";
        private static string _EquipID = "EquipID";
        private static string _Descrip = "Descrip";
        /// <summary>
        /// The only operators that can appear in a filter. ComparisonOperator returns the entry
        /// from this array, never the caller's own text, so only these exact spellings reach the
        /// SQL.
        /// </summary>
        private static readonly string[] _operators = { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };

        /// <summary>
        /// Trims the input and compares it without regard to case. For example, " like " becomes
        /// "LIKE". A null input is treated as an empty string, which matches no entry and throws
        /// ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = (operatorType ?? String.Empty).Trim();
            foreach (string allowed in _operators)
            {
                if (String.Equals(allowed, op, StringComparison.OrdinalIgnoreCase))
                {
                    return allowed;
                }
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        public static List<Component> SelectAll()
        {
            List<Component> components = new List<Component>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The query takes no filter, so every row is read. An empty table gives an empty
                // list, not null.
                string commandText = "SELECT * FROM " + _tableName;
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);

                connection.Open();
                // Each row is turned into a Component by ToObject while the connection is still
                // open. The using block closes the connection only after all rows are read.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    components.Add(Components.ToObject(reader));
                }
            }
            // LoadObjects returns a new list in the same order, so the list built above is not the
            // one returned.
            return Components.LoadObjects(components);
        }

        public static Component SelectById(int id)
        {
            // This placeholder is what remains if no row matches. That is why the ID check below
            // decides between returning an object and returning null.
            Component component = new Component();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string commandText = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // If more than one row matched, each row overwrites the previous one, and only the
                // last row read is kept.
                while (reader.Read())
                {
                    component = Components.ToObject(reader);
                }
            }
            // Returns null when the resulting ID is zero or below. This happens when no row was
            // found and the placeholder keeps an ID that is not positive. It also happens when a
            // stored row's ID is not positive.
            if (component.ID > 0)
            {
                return Components.LoadObject(component);
            }
            else
            {
                return null;
            }
        }

        public static List<Component> SelectBy(Constants.ComponentFields fieldName, object value)
        {
            List<Component> components = new List<Component>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The column name is the enum member's text placed directly into the SQL, while
                // the value is bound as @value. For example, a member named EquipID produces
                // "WHERE EquipID = @value".
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    components.Add(Components.ToObject(reader));
                }
            }
            return Components.LoadObjects(components);
        }
        public static List<Component> SelectBy(Constants.ComponentFields fieldName, string operatorType, object value)
        {
            List<Component> components = new List<Component>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // ComparisonOperator runs before the command is built. An unsupported operator
                // throws here, inside the using block, so the connection is disposed without ever
                // being opened.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    components.Add(Components.ToObject(reader));
                }
            }
            return Components.LoadObjects(components);
        }
        public static List<Component> SelectBy(Constants.ComponentFields fieldName, object value, Constants.ComponentFields sortField)
        {
            List<Component> components = new List<Component>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // ORDER BY with no direction sorts in ascending order on the sortField column.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    components.Add(Components.ToObject(reader));
                }
            }
            return Components.LoadObjects(components);
        }
        public static List<Component> SelectBy(Constants.ComponentFields fieldName, string operatorType, object value, Constants.ComponentFields sortField)
        {
            List<Component> components = new List<Component>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Combines the checked operator with sorting. For example, "<>" and Descrip
                // produce "WHERE … <> @value ORDER BY Descrip".
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    components.Add(Components.ToObject(reader));
                }
            }
            return Components.LoadObjects(components);
        }

        public static bool Insert(ref Component component)
        {
            int result = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The INSERT and the SET run as one batch. SCOPE_IDENTITY returns the identity
                // created by this INSERT, not one created in another scope.
                string commandText = "INSERT INTO " + _tableName + " (" + _EquipID + ", " + _Descrip + ") VALUES (@EquipID, @Descrip) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);

                AddParameter(command, "EquipID", component.EquipID);
                AddParameter(command, "Descrip", component.Descrip);
                // This output parameter receives @ID from the batch. Its value can be read only
                // after ExecuteNonQuery has run.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter returnId = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                // The row count reflects the INSERT, so a single inserted row gives 1 and makes
                // the method return true.
                result = command.ExecuteNonQuery();
                // Because the component is passed by ref, the caller's object receives the new ID
                // from the database.
                component.ID = (int)returnId.Value;
            }
            return (result > 0);
        }

        public static bool Update(Component component)
        {
            int result = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Only EquipID and Descrip are written, and the row is chosen by ID. If no row has
                // that ID, zero rows are affected and the method returns false.
                string commandText = "UPDATE " + _tableName + " SET " + _EquipID + "=@EquipID, " + _Descrip + "=@Descrip WHERE " + _ID + "=@ID";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);

                AddParameter(command, "ID", component.ID);
                AddParameter(command, "EquipID", component.EquipID);
                AddParameter(command, "Descrip", component.Descrip);

                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }

        public static bool Delete(Component component)
        {
            int result = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Only component.ID is used to choose the row. The object's other fields play no
                // part.
                string commandText = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandText);
                AddParameter(command, "ID", component.ID);

                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }

        private static Component ToObject(IDataReader reader)
        {
            Component component = new Component();

            // The ID is converted to text and then parsed. For example, a stored 42 becomes "42"
            // and then 42.
            component.ID = int.Parse(reader[_ID].ToString());
            // A NULL column is skipped, so that property keeps whatever value a new Component
            // starts with.
            if (reader[_EquipID] != DBNull.Value){
                component.EquipID = reader[_EquipID].ToString(); };
            if (reader[_Descrip] != DBNull.Value){
                component.Descrip = reader[_Descrip].ToString(); };

            return component;
        }

        /// <summary>
        /// Returns the same object unchanged. It is the single step that SelectById and LoadObjects
        /// apply to each object read.
        /// </summary>
        private static Component LoadObject(Component component)
        {
            return component;
        }

        private static List<Component> LoadObjects(List<Component> components)
        {
            // Builds a new list of the same length and order, holding whatever LoadObject returns
            // for each entry.
            List<Component> objs = new List<Component>();
            foreach (Component component in components)
            {
                objs.Add(LoadObject(component));
            }
            return objs;
        }
    }
}
