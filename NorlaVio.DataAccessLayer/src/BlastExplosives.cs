using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Represents the NorlaVio.DataAccessLayer.BlastExplosives class.
    /// </summary>
    public class BlastExplosives : DataAccessObject
    {

        #region "Fields"
        private static string _tableName = "BlastExplosives";
        private static string _ID = "ID";
        private static string _ParentID = "ParentID";
        private static string _ExplosiveType = "ExplosiveType";
        private static string _QtyKgs = "QtyKgs";

        #endregion

        #region "CRUD Methods"

        /// <summary>
        /// Retrieves all rows.
        /// </summary>
        /// <returns>A list of BlastExplosive objects.</returns>
        public static List<BlastExplosive> SelectAll()
        {
            List<BlastExplosive> blastexplosives = new List<BlastExplosive>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastexplosives.Add(ToObject(reader)); }
            }
            return LoadObjects(blastexplosives);
        }

        /// <summary>
        /// Retrieves a row from the database table by its primary key.
        /// </summary>
        /// <param name="id">The primary key.</param>
        /// <returns>A BlastExplosive object.</returns>
        public static BlastExplosive SelectById(int id)
        {
            BlastExplosive blastexplosive = new BlastExplosive();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // The loop overwrites the object on every row, so only the last row returned
                // survives.
                while (reader.Read()) { blastexplosive = ToObject(reader); }
            }
            // A key of zero is taken to mean that no row matched, because the object starts out
            // empty and is replaced only when the reader returns a row. If several rows shared the
            // key, the last one read would be returned.
            if (blastexplosive.ID > 0) { return LoadObject(blastexplosive); }
            return null;
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Enumerated list of field names.</param>
        /// <param name="value">Value of the field.</param>
        /// <returns>A list of BlastExplosive objects.</returns>
        public static List<BlastExplosive> SelectBy(Constants.BlastExplosiveFields fieldName, Object value)
        {
            List<BlastExplosive> blastexplosives = new List<BlastExplosive>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum's ToString, so each enum member must match a
                // column name exactly. The value itself is sent as a parameter rather than placed
                // in the SQL text.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastexplosives.Add(ToObject(reader)); }
            }
            return LoadObjects(blastexplosives);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Enumerated list of field names.</param>
        /// <param name="operatorType">SQL operator.</param>
        /// <param name="value">Value of the field.</param>
        /// <returns>A list of BlastExplosive objects.</returns>
        public static List<BlastExplosive> SelectBy(Constants.BlastExplosiveFields fieldName, string operatorType, Object value)
        {
            List<BlastExplosive> blastexplosives = new List<BlastExplosive>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator text is placed directly into the SQL between the column and the
                // parameter, so it must be a valid SQL comparison such as "=", "<>", ">" or
                // "LIKE".
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastexplosives.Add(ToObject(reader)); }
            }
            return LoadObjects(blastexplosives);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Column name used in WHERE clause.</param>
        /// <param name="value">Value of the where field.</param>
        /// <param name="sortField">The column name by which to order data.</param>
        /// <returns>A list of BlastExplosive objects.</returns>
        public static List<BlastExplosive> SelectBy(Constants.BlastExplosiveFields fieldName, Object value, Constants.BlastExplosiveFields sortField)
        {
            List<BlastExplosive> blastexplosives = new List<BlastExplosive>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Rows are ordered by the database on the column whose name matches the sort enum
                // member.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastexplosives.Add(ToObject(reader)); }
            }
            return LoadObjects(blastexplosives);
        }

        /// <summary>
        /// Retrieves a list of rows from the database.
        /// </summary>
        /// <param name="fieldName">Column name used in WHERE clause.</param>
        /// <param name="operatorType">SQL operator.</param>
        /// <param name="value">Value of the where field.</param>
        /// <param name="sortField">The column name by which to order data.</param>
        /// <returns>A list of BlastExplosive objects.</returns>
        public static List<BlastExplosive> SelectBy(Constants.BlastExplosiveFields fieldName, string operatorType, Object value, Constants.BlastExplosiveFields sortField)
        {
            List<BlastExplosive> blastexplosives = new List<BlastExplosive>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the caller's operator with database-side ordering on the sort column.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) { blastexplosives.Add(ToObject(reader)); }
            }
            return LoadObjects(blastexplosives);
        }
        
        /// <summary>
        /// Inserts a new row into the database table.
        /// </summary>
        /// <param name="blastexplosive">The BlastExplosive object.</param>
        /// <returns>True if row was inserted; otherwise, false.</returns>
        public static bool Insert(ref BlastExplosive blastexplosive)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The INSERT and the SET statement run as one batch on the same connection, so the
                // identity is read in the same scope as the insert. ID is not listed among the
                // columns because the database supplies it.
                string sqlCommand = "INSERT INTO " + _tableName +
                                    " (" + _ParentID + ", " +
                                           _ExplosiveType + ", " +
                                           _QtyKgs + ") VALUES (@ParentID, @ExplosiveType, @QtyKgs) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ParentID", blastexplosive.ParentID);
                AddParameter(command, "ExplosiveType", blastexplosive.ExplosiveType);
                AddParameter(command, "QtyKgs", blastexplosive.QtyKgs);
                // The ID parameter carries no input value and is declared Int32 so the identity
                // comes back as an integer that can be cast directly.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The output parameter is captured before execution so its value can be read back
                // after the batch runs; SCOPE_IDENTITY returns the identity generated by this
                // INSERT in this scope, not one produced by a trigger or another session.
                IDataParameter idOutput = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result = command.ExecuteNonQuery();
                // The generated key is written back into the caller's object, which is why the
                // parameter is passed by ref; after a successful call the entity carries its new
                // ID and can be used straight away for Update or Delete.
                blastexplosive.ID = (Int32)idOutput.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Updates an existing record.
        /// </summary>
        /// <param name="blastexplosive">The BlastExplosive object.</param>
        /// <returns>True if row was updated; otherwise, false.</returns>
        public static bool Update(BlastExplosive blastexplosive)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "UPDATE " + _tableName + " SET " + _ParentID + "=@ParentID, " +
                                                                     _ExplosiveType + "=@ExplosiveType, " +
                                                                     _QtyKgs + "=@QtyKgs WHERE " +
                                                                     _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", blastexplosive.ID);
                AddParameter(command, "ParentID", blastexplosive.ParentID);
                AddParameter(command, "ExplosiveType", blastexplosive.ExplosiveType);
                AddParameter(command, "QtyKgs", blastexplosive.QtyKgs);
    
                connection.Open();
                // The row count is 0 when no row has the given ID, and in that case the method
                // returns false rather than throwing.
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Deletes an existing record.
        /// </summary>
        /// <param name="blastexplosive">The BlastExplosive object.</param>
        /// <returns>True if row was deleted; otherwise, false.</returns>
        public static bool Delete(BlastExplosive blastexplosive)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", blastexplosive.ID);
                
                connection.Open();
                // Returns false when no row had the given ID. Only the ID is used, so the other
                // properties of the argument are ignored.
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }
        #endregion

        #region "Helper Methods"
           
        /// <summary>
        /// Returns a BlastExplosive object filled with the data taken from the input BlastExplosive.
        /// </summary>
        /// <param name="IDataReader">Data reader.</param>
        /// <returns>A populated BlastExplosive object.</returns>
        private static BlastExplosive ToObject(IDataReader reader)
        {
            BlastExplosive blastexplosive = new BlastExplosive();

            // ID is parsed without a null check because every row is expected to carry a key; a
            // NULL here would make Int32.Parse throw.
            blastexplosive.ID = Int32.Parse(reader[_ID].ToString());
            // A NULL column leaves the property at the value the new object was given, so NULL and
            // that value cannot be told apart afterwards.
            if (reader[_ParentID] != System.DBNull.Value) { blastexplosive.ParentID = Int32.Parse(reader[_ParentID].ToString()); }
            if (reader[_ExplosiveType] != System.DBNull.Value) { blastexplosive.ExplosiveType = reader[_ExplosiveType].ToString(); }
            // The quantity is parsed as an integer, so a stored value with a fractional part would
            // make Int32.Parse throw.
            if (reader[_QtyKgs] != System.DBNull.Value) { blastexplosive.QtyKgs = Int32.Parse(reader[_QtyKgs].ToString()); }

            return blastexplosive;
        }

        /// <summary>
        /// A helper method to perform any manipulation on the business entity BlastExplosive object after it has been instantiated.
        /// </summary>
        /// <param name="BlastExplosive">The BlastExplosive object.</param>
        /// <returns>A new BlastExplosive object.</returns>
        private static BlastExplosive LoadObject(BlastExplosive blastexplosive)
        {
            // The object passes through unchanged; this is the single point at which every loaded
            // object could be adjusted.
            return blastexplosive;
        }

        /// <summary>
        /// A helper method to perform any manipulation on the business entity BlastExplosive collection after it has been instantiated.
        /// </summary>
        /// <param name="BlastExplosive">The BlastExplosive list.</param>
        /// <returns>A new BlastExplosive list.</returns>
        private static List<BlastExplosive> LoadObjects(List<BlastExplosive> blastexplosives)
        {
            // Builds a new list instead of returning the input, so callers never hold the list
            // that was filled from the reader.
            List<BlastExplosive> _blastexplosives = new List<BlastExplosive>();
            foreach (BlastExplosive blastexplosive in blastexplosives) { _blastexplosives.Add(LoadObject(blastexplosive)); }
            return _blastexplosives;
        }
        #endregion
    }
}
