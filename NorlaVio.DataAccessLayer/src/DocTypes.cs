/*
 * Reads and writes the DocType table as DocType objects through static methods, each using its own
 * connection from DataConnection in a using block. Selects put table and column names into SQL
 * text and bind caller values as parameters, then turn each row into an object with ToObject
 * before the connection closes. Those objects go through LoadObject or LoadObjects, which hand
 * back the same instances. Insert, Update and Delete return true when at least one row was
 * affected, and Insert stores the new identity on the object passed in.
 */
using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Keeps only static name strings, so no call depends on an earlier one.
    /// </summary>
    public class DocTypes : DataAccessObject
    {

        // Table name
        static string _tableName = "DocType";

        // Field names
        static string _ID = "ID";
        /// <summary>
        /// Used in the INSERT and UPDATE text and as the reader key in ToObject. DocTypeFields
        /// names are used for SelectBy columns, so both must name the same columns.
        /// </summary>
        static string _Description = "Description";

        #region select methods

        // Returns a list of DocType objects with values
        public static List<DocType> SelectAll()
        {
            List<DocType> doctypes = new List<DocType>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Returns every row with no filter or ordering.
                string commandstring = "SELECT * FROM " + _tableName;
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                connection.Open();

                // The reader is drained while the connection is still open. An empty table yields
                // an empty list.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doctypes.Add(ToObject(reader)); }
            }

            return LoadObjects( doctypes );
        }

        // returns DocType object with specific id
        public static DocType SelectById(int id)
        {
            DocType doctype = new DocType();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string commandstring = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocTypeFields.ID.ToString(), id);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // The last matching row read wins. With no row, the object created before the
                // query is kept.
                while (reader.Read()) { doctype = ToObject(reader); }
            }

            // A non-positive ID gives null, which is how a missing row is reported, provided a new
            // DocType starts with a non-positive ID.
            return ( doctype.ID > 0 ) ? LoadObject(doctype) : null;
        }

        // Returns a list of DocType objects matching a WHERE SQL clause
        public static List<DocType> SelectBy(DocTypeFields fieldName, Object value)
        {
            List<DocType> doctypes = new List<DocType>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The column comes from the enum name and the value is always bound as @value, so
                // the caller's value never becomes part of the SQL text.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doctypes.Add(ToObject(reader)); }
             }

             return LoadObjects( doctypes );
        }

        // Returns a list of DocType objects matching a WHERE SQL clause
        public static List<DocType> SelectBy(DocTypeFields fieldName, string operatorType, Object value)
        {
            List<DocType> doctypes = new List<DocType>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The operator goes through CheckOperator and is then placed between the column
                // name and @value, for example "Description LIKE @value".
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doctypes.Add(ToObject(reader)); }
             }

             return LoadObjects( doctypes );
        }

        // Returns a list of DocType objects matching a WHERE and ORDER BY SQL clause
        public static List<DocType> SelectBy(DocTypeFields fieldName, Object value, DocTypeFields sortField)
        {
            List<DocType> doctypes = new List<DocType>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The ORDER BY has no direction, so the rows come back in ascending order of
                // sortField.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doctypes.Add(ToObject(reader)); }
            }

            return LoadObjects( doctypes );
        }

        // Returns a list of DocType objects matching a WHERE and Sort Clause, sorted
        public static List<DocType> SelectBy(DocTypeFields fieldName, string operatorType, Object value, DocTypeFields sortField)
        {
            List<DocType> doctypes = new List<DocType>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doctypes.Add(ToObject(reader)); }
            }

           return LoadObjects( doctypes );
        }

     #endregion

        #region insert update delete methods

        // CRUD operation
        // Inserts a DocType object
        public static bool Insert(ref DocType doctype)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The insert and the identity capture run as one batch, so SCOPE_IDENTITY() gives
                // the key made by this insert. Description is the only column written.
                string commandstring = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocTypeFields.Description.ToString(), doctype.Description);
                // The output parameter that receives the identity once the batch executes.
                AddParameter(command, DocTypeFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)command.Parameters[DocTypeFields.ID.ToString()];
                connection.Open();
                
                rowaffected = command.ExecuteNonQuery();
                // Copies the generated key onto the caller's object after ExecuteNonQuery has
                // filled the parameter.
                doctype.ID = (int)outputID.Value;
            }

            return (rowaffected > 0);
        }

        // CRUD operation
        // Updates a DocType object
        public static bool Update(DocType doctype)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Only Description changes, and only the row whose ID matches. An unknown ID
                // affects no rows and the method returns false.
                string commandstring = "UPDATE " + _tableName + " SET " + _Description + "=@Description WHERE " + _ID + "=@ID";

                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocTypeFields.ID.ToString(), doctype.ID);
                AddParameter(command, DocTypeFields.Description.ToString(), doctype.Description);

                connection.Open();
                rowaffected = command.ExecuteNonQuery();
            }

            return (rowaffected > 0);
        }

        // Deletes a DocType object
        public static bool Delete(DocType doctype)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            { 
                string commandstring = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);   
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                    
                // Only the ID of the passed object decides which row is deleted.
                AddParameter(command, DocTypeFields.ID.ToString(), doctype.ID);
                connection.Open();

                rowaffected = command.ExecuteNonQuery();
            }

            return (rowaffected > 0);                                                
        }
        #endregion

        #region business logic

        // Converts an IDataReader object into a DocType object
        private static DocType ToObject(IDataReader reader)
        {
            DocType doctype = new DocType();
            // ID is parsed unconditionally. A NULL would turn into an empty string and make
            // Int32.Parse throw FormatException.
            doctype.ID = Int32.Parse( reader[_ID].ToString() );
            // A NULL description leaves the property as the DocType constructor set it.
            if ( reader[_Description] != DBNull.Value ) { doctype.Description = reader[_Description].ToString(); }

            return doctype;
        }

        // Load the one to one objects and returns a loaded DocType object
        private static DocType LoadObject(DocType doctype)
        {
            // Returns its argument unchanged, so the select methods return exactly what ToObject
            // produced.
            return doctype;
        }

        // Calls 'Load' on each object
        private static List<DocType> LoadObjects(List<DocType> doctypes)
        {
            // A new list with the same objects in reader order; empty input gives an empty list.
            List<DocType> objdoctypes = new List<DocType>();
            foreach (DocType doctype in doctypes)
            {
                objdoctypes.Add(LoadObject(doctype));
            }

            return objdoctypes;
        }
        #endregion

    }
}
