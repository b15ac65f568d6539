/*
 * Reads and writes rows of the MSDSRegister table and maps each row to an MSDSRegister entity.
 * Every public method opens its own connection from DataConnection, builds an SQL string from the
 * column-name fields, binds values through the inherited AddParameter, and runs it. Queries stream
 * reader rows through ToObject, then pass the list through LoadObjects before returning; writes
 * return whether at least one row changed. Insert, Update and ToObject name the same eight data
 * columns, so adding a column means changing the fields, both write statements, their parameter
 * lists and ToObject together.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class MSDSRegisters : DataAccessObject
    {
        /// <summary>
        /// These names are used both to build SQL text and to index reader columns in ToObject.
        /// Each must match the database schema exactly, because a wrong name shows up only at run
        /// time, when the statement runs or the reader is indexed.
        /// </summary>
        private static string _tableName = "MSDSRegister";
        private static string _ID = "ID";
        private static string _StockID = "StockID";
        private static string _SupplierID = "SupplierID";
        private static string _IssueDate = "IssueDate";
        private static string _EmergencyPhone = "EmergencyPhone";
        private static string _NOHSCClass = "NOHSCClass";
        private static string _Approved = "Approved";
        private static string _ApprovalDate = "ApprovalDate";
        private static string _MSDSDocs = "MSDSDocs";
        /// <summary>
        /// Loads every row with no filter or ordering, so the list follows whatever order the
        /// database returns; an empty table yields an empty list.
        /// </summary>
        public static List<MSDSRegister> SelectAll()
        {
            var msdsregisters = new List<MSDSRegister>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, query);
                connection.Open();
                // The reader is consumed fully while the using block keeps the connection open, so
                // every row becomes an entity before the connection is disposed.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    msdsregisters.Add(ToObject(reader));
                }
            }
            // LoadObjects returns a new list holding the same entities in the same order.
            return LoadObjects(msdsregisters);
        }

        /// <summary>
        /// Returns the entity whose ID matches, or null when no row matches.
        /// </summary>
        public static MSDSRegister SelectById(int id)
        {
            var msdsregister = new MSDSRegister();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row matched, each one overwrites the last, so the final row
                // read wins.
                while (reader.Read())
                {
                    msdsregister = ToObject(reader);
                }
            }
            // With no row read, the check runs on the freshly constructed entity, and any ID not
            // above zero gives null. For example, id 5 found returns that entity, while id 5
            // missing returns null. A stored row whose ID is zero or negative is also reported as
            // null.
            return msdsregister.ID > 0 ? LoadObject(msdsregister) : null;
        }

        /// <summary>
        /// The enum member's name is concatenated in as the column name, so each member of
        /// MSDSRegisterFields must spell an existing column; only the value is bound as a
        /// parameter.
        /// </summary>
        public static List<MSDSRegister> SelectBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, object value)
        {
            var msdsregisters = new List<MSDSRegister>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: fieldName StockID with value 7 gives "SELECT * FROM MSDSRegister WHERE
                // StockID = @value", with @value bound to 7.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    msdsregisters.Add(ToObject(reader));
                }
            }
            return LoadObjects(msdsregisters);
        }

        public static List<MSDSRegister> SelectBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, string operatorType, object value)
        {
            var msdsregisters = new List<MSDSRegister>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    msdsregisters.Add(ToObject(reader));
                }
            }
            return LoadObjects(msdsregisters);
        }

        /// <summary>
        /// Equality filter with an ORDER BY on sortField; no direction is given, so SQL sorts
        /// ascending.
        /// </summary>
        public static List<MSDSRegister> SelectBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, object value, NorlaVio.BusinessEntities.Constants.MSDSRegisterFields sortField)
        {
            var msdsregisters = new List<MSDSRegister>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: fieldName SupplierID with sortField IssueDate gives "... WHERE
                // SupplierID = @value ORDER BY IssueDate".
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    msdsregisters.Add(ToObject(reader));
                }
            }
            return LoadObjects(msdsregisters);
        }

        /// <summary>
        /// Combines the CheckOperator comparison with the ascending sort on sortField; both column
        /// names come from enum member names.
        /// </summary>
        public static List<MSDSRegister> SelectBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.MSDSRegisterFields sortField)
        {
            var msdsregisters = new List<MSDSRegister>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    msdsregisters.Add(ToObject(reader));
                }
            }
            return LoadObjects(msdsregisters);
        }

        /// <summary>
        /// Inserts the entity and writes the database-generated identity back into its ID, which is
        /// why the entity is passed by ref. The ID it had before the call is neither sent nor used.
        /// </summary>
        public static bool Insert(ref MSDSRegister msdsregister)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The INSERT and the SET run in one batch, so SCOPE_IDENTITY returns the identity
                // generated by this insert in this scope, not one from another session or a
                // trigger.
                string query = "INSERT INTO " + _tableName + " (" + _StockID + ", " + _SupplierID + ", " + _IssueDate + ", " + _EmergencyPhone + ", " + _NOHSCClass + ", " + _Approved + ", " + _ApprovalDate + ", " + _MSDSDocs + ") VALUES (@StockID, @SupplierID, @IssueDate, @EmergencyPhone, @NOHSCClass, @Approved, @ApprovalDate, @MSDSDocs) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "StockID", msdsregister.StockID);
                AddParameter(cmd, "SupplierID", msdsregister.SupplierID);
                AddParameter(cmd, "IssueDate", msdsregister.IssueDate);
                AddParameter(cmd, "EmergencyPhone", msdsregister.EmergencyPhone);
                AddParameter(cmd, "NOHSCClass", msdsregister.NOHSCClass);
                AddParameter(cmd, "Approved", msdsregister.Approved);
                AddParameter(cmd, "ApprovalDate", msdsregister.ApprovalDate);
                AddParameter(cmd, "MSDSDocs", msdsregister.MSDSDocs);
                // Output parameter that receives the new identity; it carries no input value.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter reference is taken before execution so that its Value can be read
                // after ExecuteNonQuery fills it.
                var parameter = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
                // Read only after ExecuteNonQuery returns, because execution is what fills the
                // output value. If execution throws, this line is not reached and ID keeps its
                // earlier value.
                msdsregister.ID = (int)parameter.Value;
            }
            // True when the INSERT reported at least one affected row.
            return rowAffected > 0;
        }

        /// <summary>
        /// Overwrites all eight data columns of the row whose ID matches the entity. Properties
        /// still at their defaults are written as those defaults rather than skipped.
        /// </summary>
        public static bool Update(MSDSRegister msdsregister)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _StockID + "=@StockID, " + _SupplierID + "=@SupplierID, " + _IssueDate + "=@IssueDate, " + _EmergencyPhone + "=@EmergencyPhone, " + _NOHSCClass + "=@NOHSCClass, " + _Approved + "=@Approved, " + _ApprovalDate + "=@ApprovalDate, " + _MSDSDocs + "=@MSDSDocs WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", msdsregister.ID);
                AddParameter(cmd, "StockID", msdsregister.StockID);
                AddParameter(cmd, "SupplierID", msdsregister.SupplierID);
                AddParameter(cmd, "IssueDate", msdsregister.IssueDate);
                AddParameter(cmd, "EmergencyPhone", msdsregister.EmergencyPhone);
                AddParameter(cmd, "NOHSCClass", msdsregister.NOHSCClass);
                AddParameter(cmd, "Approved", msdsregister.Approved);
                AddParameter(cmd, "ApprovalDate", msdsregister.ApprovalDate);
                AddParameter(cmd, "MSDSDocs", msdsregister.MSDSDocs);
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            // False when no row has the entity's ID, so callers can detect a missing row without
            // an exception.
            return rowAffected > 0;
        }

        /// <summary>
        /// Only the entity's ID is used and its other fields are ignored; returns false if no row
        /// had that ID.
        /// </summary>
        public static bool Delete(MSDSRegister msdsregister)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, query);
                AddParameter(cmd, "ID", msdsregister.ID);
                connection.Open();
                rowAffected = cmd.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Maps the reader's current row to a new entity. ID is parsed with no DBNull check, so it
        /// must always be present. Every other column is checked, and when it is null the property
        /// keeps whatever value a new MSDSRegister has.
        /// </summary>
        private static MSDSRegister ToObject(IDataReader reader)
        {
            var item = new MSDSRegister();
            // Values pass through ToString and back through Parse; for example, an int column
            // value 42 becomes "42" and then 42 again.
            item.ID = (int.Parse(reader[_ID].ToString()));
            if (reader[_StockID] != DBNull.Value)
            {
                item.StockID = (int.Parse(reader[_StockID].ToString()));
            }
            if (reader[_SupplierID] != DBNull.Value)
            {
                item.SupplierID = (int.Parse(reader[_SupplierID].ToString()));
            }
            if (reader[_IssueDate] != DBNull.Value)
            {
                // DateTime.Parse reads the text that ToString produced, and both follow the
                // current culture, so the round trip relies on that culture within the process.
                item.IssueDate = (DateTime.Parse(reader[_IssueDate].ToString()));
            }
            if (reader[_EmergencyPhone] != DBNull.Value)
            {
                item.EmergencyPhone = (reader[_EmergencyPhone].ToString());
            }
            if (reader[_NOHSCClass] != DBNull.Value)
            {
                item.NOHSCClass = int.Parse(reader[_NOHSCClass].ToString());
            }
            if (reader[_Approved] != DBNull.Value)
            {
                // Approved is read as text, not as a boolean, so whatever the column's ToString
                // yields is stored.
                item.Approved = (reader[_Approved].ToString());
            }
            if (reader[_ApprovalDate] != DBNull.Value)
            {
                item.ApprovalDate = (DateTime.Parse(reader[_ApprovalDate].ToString()));
            }
            if (reader[_MSDSDocs] != DBNull.Value)
            {
                item.MSDSDocs = int.Parse(reader[_MSDSDocs].ToString());
            }
            return item;
        }

        /// <summary>
        /// Returns the same instance unchanged; every query result passes through here, including
        /// SelectById.
        /// </summary>
        private static MSDSRegister LoadObject(MSDSRegister msdsregister)
        {
            return msdsregister;
        }

        /// <summary>
        /// Builds a new list by passing each entity through LoadObject, so order and instances are
        /// kept and an empty input gives an empty list.
        /// </summary>
        private static List<MSDSRegister> LoadObjects(List<MSDSRegister> msdsregisters)
        {
            var items = new List<MSDSRegister>();
            foreach (MSDSRegister item in msdsregisters)
            {
                items.Add(LoadObject(item));
            }
            return items;
        }
    }
}
