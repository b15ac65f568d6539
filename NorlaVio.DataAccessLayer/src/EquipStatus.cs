/*
 * Reads and writes rows of the EquipStatus table as EquipStatu entities through static methods
 * that use DataAccessObject's AddParameter and the DataConnection connection and command factory.
 * Every public method opens its own connection in a using block, builds SQL text from the
 * column-name fields, and binds all caller values as parameters. Read methods map each row with
 * ToObject and then pass the results through LoadObject or LoadObjects before returning. Filter
 * and sort columns come from Constants.EquipStatuFields member names, and ValidOperator screens
 * any comparison operator before it is joined into the query. Insert writes the database-assigned
 * identity back onto the caller's entity.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static, so callers use the class without creating an instance.
    /// </summary>
    public class EquipStatus : DataAccessObject
    {
        #region Class scope
        /// <summary>
        /// The table and column names appear both in SQL text and as reader keys in ToObject, so
        /// any renamed column must be changed here for both uses to keep working.
        /// </summary>
        private static string _tableName = "EquipStatus";
        private static string        _ID = "ID";
        private static string    _StatusCode = "StatusCode";
        private static string _StatusDescription = "StatusDescription";
        private static string _BackColor1 = "BackColor1";
        private static string _BackColor2 = "BackColor2";
        private static string _ForeColor = "ForeColor";
        private static string      _Font = "Font";
        private static string _FontStyle = "FontStyle";
        /// <summary>
        /// ValidOperator compares input against this list only after trimming and upper-casing it,
        /// so entries must be upper case and "NOT LIKE" must have exactly one inner space; input
        /// "not  like" with two spaces is rejected.
        /// </summary>
        private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
        #endregion

        #region Constructors
        #endregion

        #region Public Methods

        /// <summary>
        /// Returns every row unfiltered and unordered, so the order is whatever the database
        /// yields; an empty table gives an empty list, not null.
        /// </summary>
        public static List<EquipStatu> SelectAll()
        {
            List<EquipStatu> ItemSet = new List<EquipStatu>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection()) 
            {
                String sQuery = "SELECT * FROM " + _tableName;
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sQuery);
                connection.Open();
                // The reader is drained inside the using block because the rows can only be read
                // while the connection is still open.
                System.Data.IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                { ItemSet.Add(ToObject(reader)); }
            }
            // The result is a new list holding the same entity instances that ToObject built.
            return EquipStatus.LoadObjects(ItemSet);
        }

        /// <summary>
        /// Returns null when no usable row is found; callers must check for null rather than for an
        /// empty entity.
        /// </summary>
        public static EquipStatu SelectById(Int32 id)
        {
            EquipStatu theItem = new EquipStatu();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string sqlQuery = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                System.Data.IDbCommand command = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "ID", id);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                // If more than one row matched, each read overwrites theItem and the last row read
                // is the one returned.
                while (reader.Read()) { theItem = ToObject(reader); }
                // Only an entity whose ID is positive counts as found; if no row was read, theItem
                // is still the placeholder built above, and the method returns null as long as
                // that placeholder's ID is not positive.
                if (theItem.ID > 0) { return EquipStatus.LoadObject(theItem); }
            }
            return null;
        }

        /// <summary>
        /// The enum member name is placed directly into the SQL as the column name, so each member
        /// of EquipStatuFields must spell a real column; value itself is sent only as a parameter.
        /// </summary>
        public static List<EquipStatu> SelectBy(Constants.EquipStatuFields fieldName, object value)
        {
            List<EquipStatu> ItemSet = new List<EquipStatu>();

            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " 
                    + _tableName + " WHERE " 
                    + fieldName.ToString() 
                    + " = @value";
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) 
                { ItemSet.Add(ToObject(reader)); }
            }
            return EquipStatus.LoadObjects(ItemSet);
        }

        public static List<EquipStatu> SelectBy
            (Constants.EquipStatuFields fieldName, string operatorType, object value)
        {
            List<EquipStatu> ItemSet = new List<EquipStatu>();
            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " 
                    + _tableName  + " WHERE " 
                    + fieldName.ToString() + " " 
                    + ValidOperator(operatorType) + " @value";
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return EquipStatus.LoadObjects(ItemSet);
        }

        /// <summary>
        /// ORDER BY is given no direction, so rows come back in ascending order of sortField by SQL
        /// default.
        /// </summary>
        public static List<EquipStatu> SelectBy
            (Constants.EquipStatuFields fieldName, object value, Constants.EquipStatuFields sortField)
        {
            List<EquipStatu> ItemSet = new List<EquipStatu>();

            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " 
                    + _tableName + " WHERE " 
                    + fieldName.ToString() + " = @value ORDER BY " 
                    + sortField.ToString();
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return EquipStatus.LoadObjects(ItemSet);
        }

        /// <summary>
        /// Combines the checked operator from the operator overload with the ORDER BY of the sorted
        /// overload; both column names come from enum member names.
        /// </summary>
        public static List<EquipStatu> SelectBy(
            Constants.EquipStatuFields fieldName,
            string operatorType, object value, 
            Constants.EquipStatuFields sortField)
        {
            List<EquipStatu> ItemSet = new List<EquipStatu>();

            using (System.Data.IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery = "SELECT * FROM " 
                    + _tableName + " WHERE " 
                    + fieldName.ToString() + " " 
                    + ValidOperator(operatorType) + " @value ORDER BY " 
                    + sortField.ToString();
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "@value", value);
                connection.Open();
                System.Data.IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { ItemSet.Add(ToObject(reader)); }
            }
            return EquipStatus.LoadObjects(ItemSet);
        }

        /// <summary>
        /// ID is not inserted; the database assigns it, and the new value is copied onto the passed
        /// entity.
        /// </summary>
        public static Boolean Insert(ref EquipStatu equipstatus)
        {
            int retVal = 0;
            using (System.Data.IDbConnection connection 
                = DataAccessLayer.DataConnection.Connection())
            {
                // SET @ID = SCOPE_IDENTITY() runs in the same batch as the INSERT, so it captures
                // the identity this statement generated in this scope, not one produced by a
                // trigger.
                String sqlQuery 
                    = "INSERT INTO " 
                    + _tableName + " (" 
                    + _StatusCode + ", " 
                    + _StatusDescription + ", " 
                    + _BackColor1 + ", " 
                    + _BackColor2 + ", " 
                    + _ForeColor + ", " 
                    + _Font + ", " 
                    + _FontStyle 
                    + ") VALUES (@StatusCode, @StatusDescription, "
                    + "@BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle) "
                    + "SET @ID = SCOPE_IDENTITY();";
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "StatusCode", equipstatus.StatusCode);
                AddParameter(command, "StatusDescription", equipstatus.StatusDescription);
                AddParameter(command, "BackColor1", equipstatus.BackColor1);
                AddParameter(command, "BackColor2", equipstatus.BackColor2);
                AddParameter(command, "ForeColor", equipstatus.ForeColor);
                AddParameter(command, "Font", equipstatus.Font);
                AddParameter(command, "FontStyle", equipstatus.FontStyle);
                // The ID parameter is declared as an Int32 output with no input value, so the
                // batch can fill it.
                AddParameter(command, "ID", null, System.Data.DbType.Int32, 
                    System.Data.ParameterDirection.Output);
                // A reference to the output parameter is kept so its value can be read once the
                // command has run.
                System.Data.IDataParameter outID 
                    = (System.Data.IDataParameter)command.Parameters["ID"];
                connection.Open();
                retVal = command.ExecuteNonQuery();
                // An output parameter's value is only available after execution, so this line must
                // stay after ExecuteNonQuery.
                equipstatus.ID = (int)outID.Value;
            }
            // ExecuteNonQuery returns the rows affected by the INSERT, so a successful single-row
            // insert returns true.
            return retVal > 0;
        }
        
        /// <summary>
        /// Overwrites all seven data columns from the entity for the row with its ID; returns false
        /// when no row has that ID.
        /// </summary>
        public static Boolean Update(EquipStatu equipstatus)
        {
            int retVal = 0;
            using (System.Data.IDbConnection connection = 
                DataAccessLayer.DataConnection.Connection())
            {
                String sqlQuery 
                    = "UPDATE " 
                    + _tableName + " SET " 
                    + _StatusCode + "=@StatusCode, " 
                    + _StatusDescription + "=@StatusDescription, " 
                    + _BackColor1 + "=@BackColor1, " 
                    + _BackColor2 + "=@BackColor2, " 
                    + _ForeColor + "=@ForeColor, " 
                    + _Font + "=@Font, " 
                    + _FontStyle + "=@FontStyle WHERE " 
                    + _ID + "=@ID";
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);

                AddParameter(command, "ID", equipstatus.ID);
                AddParameter(command, "StatusCode", equipstatus.StatusCode);
                AddParameter(command, "StatusDescription", equipstatus.StatusDescription);
                AddParameter(command, "BackColor1", equipstatus.BackColor1);
                AddParameter(command, "BackColor2", equipstatus.BackColor2);
                AddParameter(command, "ForeColor", equipstatus.ForeColor);
                AddParameter(command, "Font", equipstatus.Font);
                AddParameter(command, "FontStyle", equipstatus.FontStyle);

                connection.Open();
                retVal = command.ExecuteNonQuery();
            }
            return retVal > 0;
        }

        /// <summary>
        /// Only the entity's ID is used; returns false when no row with that ID existed.
        /// </summary>
        public static Boolean Delete(EquipStatu equipstatus)
        {
            int retVal = 0;
            using (System.Data.IDbConnection connection = 
                DataAccessLayer.DataConnection.Connection())
            {
                string sqlQuery = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                System.Data.IDbCommand command 
                    = DataAccessLayer.DataConnection.Command(connection, sqlQuery);
                AddParameter(command, "ID", equipstatus.ID);
                connection.Open();
                retVal = command.ExecuteNonQuery();
            }
            return retVal > 0;
        }

        #endregion

        #region Private Methods
        /// <summary>
        /// Normalises the operator by trimming and upper-casing it, so "&lt;&gt;" and " &gt;= "
        /// pass while null, empty or anything not in _allowedOperators throws ArgumentException.
        /// </summary>
        private static string ValidOperator(string operatorType)
        {
            string op = (operatorType ?? String.Empty).Trim().ToUpperInvariant();
            if (Array.IndexOf(_allowedOperators, op) < 0)
            { throw new ArgumentException("Unsupported comparison operator.", "operatorType"); }
            return op;
        }

        /// <summary>
        /// The ID is read as text and parsed, so any numeric column type whose text is an integer
        /// works, but a NULL ID becomes an empty string and int.Parse throws FormatException; every
        /// other column is converted with ToString and left at the entity's own default when it
        /// holds DBNull.
        /// </summary>
        private static EquipStatu ToObject(System.Data.IDataReader reader)
        {
            EquipStatu EquipStatus = new EquipStatu();
            EquipStatus.ID = int.Parse(reader[_ID].ToString());
            if (reader[_StatusCode] != System.DBNull.Value) { EquipStatus.StatusCode = reader[_StatusCode].ToString(); }
            if (reader[_StatusDescription] != System.DBNull.Value) { EquipStatus.StatusDescription = reader[_StatusDescription].ToString(); }
            if (reader[_BackColor1] != System.DBNull.Value) { EquipStatus.BackColor1 = reader[_BackColor1].ToString(); }
            if (reader[_BackColor2] != System.DBNull.Value) { EquipStatus.BackColor2 = reader[_BackColor2].ToString(); }
            if (reader[_ForeColor] != System.DBNull.Value) { EquipStatus.ForeColor = reader[_ForeColor].ToString(); }
            if (reader[_Font] != System.DBNull.Value) { EquipStatus.Font = reader[_Font].ToString(); }
            if (reader[_FontStyle] != System.DBNull.Value) { EquipStatus.FontStyle = reader[_FontStyle].ToString(); }
            return EquipStatus;
        }

        /// <summary>
        /// Returns its argument unchanged; every read path sends its entities through here before
        /// returning them.
        /// </summary>
        private static EquipStatu LoadObject(EquipStatu equipstatus)
        {
            return equipstatus;
        }

        /// <summary>
        /// Builds a new list in the same order as the input, passing each entity through
        /// LoadObject.
        /// </summary>
        private static List<EquipStatu> LoadObjects(List<EquipStatu> equipstatuss)
        {
            List<EquipStatu> retVal = new List<EquipStatu>();
            foreach (EquipStatu equipstatus in equipstatuss) { retVal.Add(LoadObject(equipstatus)); }
            return retVal;
        }
        #endregion
    }
}
