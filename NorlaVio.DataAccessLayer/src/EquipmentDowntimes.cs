/*
 * Maps the EquipmentDowntimes table to EquipmentDowntime objects and back, each record holding an
 * equipment ID, equipment type, downtime reason, date and shift. Every public method opens its own
 * connection, builds one SQL statement from the column-name fields, binds values as command
 * parameters and executes it. Reads turn each row into an entity with ToObject and then pass it
 * through LoadObject or LoadObjects. Insert, Update and Delete report success when at least one
 * row was affected, and Insert also copies the database-generated ID back to the caller.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static, so the class works as a set of table operations rather than a
    /// stateful object.
    /// </summary>
    public class EquipmentDowntimes : DataAccessObject
    {
        /// <summary>
        /// Table and column names used both to build the SQL text and to index the reader in
        /// ToObject; renaming a database column means changing the matching field here.
        /// </summary>
        private static string _tableName = "EquipmentDowntimes";
        private static string _ID = "ID"; 
        private static string _EquipmentID = "EquipmentID"; 
        private static string _EquipmentType = "EquipmentType"; 
        private static string _DowntimeReason = "DowntimeReason"; 
        private static string _DowntimeDate = "DowntimeDate"; 
        private static string _Shift = "Shift"; 

        public EquipmentDowntimes() { }

        /// <summary>
        /// Reads the whole table with no filter or ordering; returns an empty list when there are
        /// no rows.
        /// </summary>
        public static List<EquipmentDowntime> SelectAll()
        {
            List<EquipmentDowntime> list = new List<EquipmentDowntime>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            // The list returned is new, but the entities inside it are the ones ToObject created.
            return LoadObjects(list);
        }

            

        /// <summary>
        /// Fetches one downtime record by primary key, or null when none is found.
        /// </summary>
        public static EquipmentDowntime SelectById(int id)
        {
            EquipmentDowntime equipmentdowntime = new EquipmentDowntime();
            using (IDbConnection connection = DataConnection.Connection())
            {
              string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // The loop keeps only the last row read; if the query returns nothing, the object
                // built before the query is left unchanged.
                while (reader.Read())
                {
                    equipmentdowntime = ToObject(reader);
                }
            }
            // A result is treated as found only when its ID is positive, so a missing row and a
            // row with a non-positive ID both give null.
            if (equipmentdowntime.ID > 0)
            {
                return LoadObject(equipmentdowntime);
            }
            else
            {
                return null;
            }

        }

        

        public static List<EquipmentDowntime> SelectBy(Constants.EquipmentDowntimeFields fieldName, object value)
        {
            List<EquipmentDowntime> list = new List<EquipmentDowntime>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name is the enum member's name, so each EquipmentDowntimeFields name
                // has to match a column of this table.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Lets the caller choose the comparison, useful for ranges such as DowntimeDate greater
        /// than a given day; the operator text goes through CheckOperator first.
        /// </summary>
        public static List<EquipmentDowntime> SelectBy(Constants.EquipmentDowntimeFields fieldName, string operatorType, object value)
        {
            List<EquipmentDowntime> list = new List<EquipmentDowntime>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The string returned by CheckOperator is placed directly between the column and
                // @value; only the value itself is parameterized.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Equality filter with results ordered ascending by the column named by sortField.
        /// </summary>
        public static List<EquipmentDowntime> SelectBy(Constants.EquipmentDowntimeFields fieldName, object value, Constants.EquipmentDowntimeFields sortField)
        {
            List<EquipmentDowntime> list = new List<EquipmentDowntime>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// Most general query form: custom operator, parameterized value and an ORDER BY column,
        /// both columns named by enum members.
        /// </summary>
        public static List<EquipmentDowntime> SelectBy(Constants.EquipmentDowntimeFields fieldName, string operatorType, object value, Constants.EquipmentDowntimeFields sortField)
        {
            List<EquipmentDowntime> list = new List<EquipmentDowntime>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }

            return LoadObjects(list);
        }

        /// <summary>
        /// <para>'Data Insert' DataAccessObject method for EquipmentDowntime class</para>
        /// <returns>True if the insert worked</returns>
        /// </summary>
        /// <param name="equipmentdowntime">
        /// <para> Object to Insert </para>
        /// </param>
        public static bool Insert(ref EquipmentDowntime equipmentdowntime)
        {
            // EquipmentID, EquipmentType, DowntimeReason, DowntimeDate and Shift are inserted; ID
            // is generated by the database and returned afterwards.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName;
                sql += " (" + _EquipmentID; sql += ", " + _EquipmentType; sql += ", " + _DowntimeReason; sql += ", " + _DowntimeDate; sql += ", " + _Shift;
  // The SET @ID = SCOPE_IDENTITY() part runs in the same batch, so @ID gets the key created by
  // this INSERT rather than one from another scope.
  sql +=") VALUES (@EquipmentID, @EquipmentType, @DowntimeReason, @DowntimeDate, @Shift) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "EquipmentID", equipmentdowntime.EquipmentID);
                AddParameter(command, "EquipmentType", equipmentdowntime.EquipmentType);
                AddParameter(command, "DowntimeReason", equipmentdowntime.DowntimeReason);
                AddParameter(command, "DowntimeDate", equipmentdowntime.DowntimeDate);
                AddParameter(command, "Shift", equipmentdowntime.Shift);
                // Output parameter for the new key; it carries no value in and is filled by the
                // server.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is fetched by name before execution so its Value can be read after
                // the command has run.
                IDataParameter output = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result = command.ExecuteNonQuery();
                // Copies the new key into the caller's object, which is why the argument is passed
                // by ref; it is valid only after ExecuteNonQuery.
                equipmentdowntime.ID = (int)output.Value;
            }

            return result > 0; //will return true if insert worked
        }

        /// <summary>
        /// Data Update DataAccessObject method for EquipmentDowntime class
        /// Returns true if one or more records were affected.
        /// </summary>
        /// <param name="equipmentdowntime">
        /// Object to Update 
        /// </param>
        public static bool Update(EquipmentDowntime equipmentdowntime)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Rewrites all five data columns of the row matching the object's ID, so every
                // property must be set, not just the changed ones.
                string sql = "UPDATE " + _tableName + " SET " + _EquipmentID + "=@EquipmentID, " + _EquipmentType + "=@EquipmentType, " + _DowntimeReason + "=@DowntimeReason, " + _DowntimeDate + "=@DowntimeDate, " + _Shift + "=@Shift WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", equipmentdowntime.ID);
                AddParameter(command, "EquipmentID", equipmentdowntime.EquipmentID);
                AddParameter(command, "EquipmentType", equipmentdowntime.EquipmentType);
                AddParameter(command, "DowntimeReason", equipmentdowntime.DowntimeReason);
                AddParameter(command, "DowntimeDate", equipmentdowntime.DowntimeDate);
                AddParameter(command, "Shift", equipmentdowntime.Shift);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            // An ID that matches no row gives zero affected rows and so false.
            return result > 0; //if 1 or more records affected, it will return true.
        }

        /// <summary>
        /// <para>Data Delete DataAccessObject method for EquipmentDowntime class</para>
        /// </summary>
        /// <para> Object id to Delete </para>
        public static bool Delete(EquipmentDowntime equipmentdowntime)
        {
            // The delete is driven purely by the object's ID; no other property is used.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", equipmentdowntime.ID);

                connection.Open();
                result = command.ExecuteNonQuery();
            }

            return result > 0; //if 1 or more records affected, it will return true.
        }
        
        /// <summary>
        /// Converts the reader's current row into an entity; call only after Read() has returned
        /// true.
        /// </summary>
        private static EquipmentDowntime ToObject(IDataReader reader)
        {
            EquipmentDowntime equipmentdowntime = new EquipmentDowntime();
            // ID is parsed without a DBNull check, while every other column below is skipped when
            // it holds DBNull and keeps the entity's default value.
            equipmentdowntime.ID = int.Parse(reader[_ID].ToString());
	if (reader[_EquipmentID] != DBNull.Value) { equipmentdowntime.EquipmentID = int.Parse(reader[_EquipmentID].ToString());}
	if (reader[_EquipmentType] != DBNull.Value) { equipmentdowntime.EquipmentType = int.Parse(reader[_EquipmentType].ToString());}
	// Integer columns such as DowntimeReason go through their text form, e.g. 7 becomes "7" and is
	// parsed back to 7.
	if (reader[_DowntimeReason] != DBNull.Value) { equipmentdowntime.DowntimeReason = int.Parse(reader[_DowntimeReason].ToString());}
	// DowntimeDate is also round-tripped through text: the reader value is turned into a string
	// and then parsed back with DateTime.Parse.
	if (reader[_DowntimeDate] != DBNull.Value) { equipmentdowntime.DowntimeDate = DateTime.Parse(reader[_DowntimeDate].ToString());}
	// Shift is kept as text, with no parsing.
	if (reader[_Shift] != DBNull.Value) { equipmentdowntime.Shift = reader[_Shift].ToString();}

            return equipmentdowntime;
        }

        /// <summary>
        /// Returns the instance it receives, so single and list reads hand back the objects
        /// ToObject created.
        /// </summary>
        private static EquipmentDowntime LoadObject(EquipmentDowntime equipmentdowntime)
        { EquipmentDowntime loaded = equipmentdowntime; return loaded; 
       }
        /// <summary>
        /// Produces a new list in the same order as the input, applying LoadObject to each element.
        /// </summary>
        private static List<EquipmentDowntime> LoadObjects(List<EquipmentDowntime> equipmentdowntimes)
        {
            List<EquipmentDowntime> loaded = new List<EquipmentDowntime>();
              foreach(EquipmentDowntime equipmentdowntime in equipmentdowntimes)
            {
                loaded.Add(LoadObject(equipmentdowntime));
            }
                return loaded;
        }
    }
}
