/*
 * Maps rows of the DocCategory table to DocCategory objects and back, using static select, insert,
 * update and delete methods. Each method opens its own connection from DataConnection inside a
 * using block. Selects build SQL from the static name fields, bind caller values as parameters
 * through the inherited AddParameter, and read every row through ToObject while the connection is
 * open. Results then pass through LoadObject or LoadObjects. Overloads that take an operator send
 * it through CheckOperator before it is spliced into the WHERE clause. Writes report success as a
 * positive affected-row count, and Insert copies the new identity back into the object it was
 * given.
 */
using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds no state apart from the static name strings, so its methods can be called in any
    /// order.
    /// </summary>
    public class DocCategorys : DataAccessObject
    {

        // Table name
        static string _tableName = "DocCategory";

        // Field names
        static string _ID = "ID";
        /// <summary>
        /// These strings are used both in the SQL text and as reader keys in ToObject. SelectBy
        /// builds column names from DocCategoryFields instead, so the enum member names must spell
        /// the same columns.
        /// </summary>
        static string _Description = "Description";
        static string _DocType = "DocType";

        #region select methods

        // Returns a list of DocCategory objects with values
        public static List<DocCategory> SelectAll()
        {
            List<DocCategory> doccategorys = new List<DocCategory>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // There is no WHERE or ORDER BY, so the rows come back in whatever order the
                // database returns.
                string commandstring = "SELECT * FROM " + _tableName;
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                connection.Open();

                // Rows are read inside the using block because the reader needs the open
                // connection. An empty table leaves the list empty.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doccategorys.Add(ToObject(reader)); }
            }

            // Runs after the connection has been disposed and returns a new list that holds the
            // same DocCategory instances.
            return LoadObjects( doccategorys );
        }

        // returns DocCategory object with specific id
        public static DocCategory SelectById(int id)
        {
            DocCategory doccategory = new DocCategory();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                string commandstring = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocCategoryFields.ID.ToString(), id);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // If more than one row matched, each one overwrites the last, so the final row
                // read wins. With no rows, the object built before the query is kept.
                while (reader.Read()) { doccategory = ToObject(reader); }
            }

            // Null is returned whenever the resulting ID is not positive. This covers a missing
            // row as long as a new DocCategory starts with a non-positive ID, and it also covers
            // stored ids of zero or below.
            return ( doccategory.ID > 0 ) ? LoadObject(doccategory) : null;
        }

        // Returns a list of DocCategory objects matching a WHERE SQL clause
        public static List<DocCategory> SelectBy(DocCategoryFields fieldName, Object value)
        {
            List<DocCategory> doccategorys = new List<DocCategory>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The column name comes from the enum member's name, so only DocCategoryFields
                // members can appear here. Rows whose column is NULL never satisfy an equality
                // test.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doccategorys.Add(ToObject(reader)); }
             }

             return LoadObjects( doccategorys );
        }

        // Returns a list of DocCategory objects matching a WHERE SQL clause
        public static List<DocCategory> SelectBy(DocCategoryFields fieldName, string operatorType, Object value)
        {
            List<DocCategory> doccategorys = new List<DocCategory>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // operatorType must be one of the SQL comparisons accepted by CheckOperator,
                // such as "<" or "LIKE".
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doccategorys.Add(ToObject(reader)); }
             }

             return LoadObjects( doccategorys );
        }

        // Returns a list of DocCategory objects matching a WHERE and ORDER BY SQL clause
        public static List<DocCategory> SelectBy(DocCategoryFields fieldName, Object value, DocCategoryFields sortField)
        {
            List<DocCategory> doccategorys = new List<DocCategory>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // No direction is given, so the ORDER BY sorts ascending. Like fieldName,
                // sortField is limited to enum names.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doccategorys.Add(ToObject(reader)); }
            }

            return LoadObjects( doccategorys );
        }

        // Returns a list of DocCategory objects matching a WHERE and Sort Clause, sorted
        public static List<DocCategory> SelectBy(DocCategoryFields fieldName, string operatorType, Object value, DocCategoryFields sortField)
        {
            List<DocCategory> doccategorys = new List<DocCategory>();
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Combines a caller-supplied operator with a sort; operatorType is checked
                // like the three-argument overload.
                string commandstring = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, "@value", value);
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { doccategorys.Add(ToObject(reader)); }
            }

           return LoadObjects( doccategorys );
        }

     #endregion

        #region insert update delete methods

        // CRUD operation
        // Inserts a DocCategory object
        public static bool Insert(ref DocCategory doccategory)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // The INSERT and the SET run as one batch on one connection, so SCOPE_IDENTITY()
                // returns the identity created by this insert. ID is left out of the column list
                // because its value comes back through the output parameter.
                string commandstring = "INSERT INTO " + _tableName + " (" + _Description + ", " + _DocType + ") VALUES (@Description, @DocType) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocCategoryFields.Description.ToString(), doccategory.Description);
                AddParameter(command, DocCategoryFields.DocType.ToString(), doccategory.DocType);
                // An output parameter with no input value; the batch fills it after the insert.
                AddParameter(command, DocCategoryFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);
                // Kept so its Value can be read after ExecuteNonQuery. The identity is only there
                // once the batch has run.
                IDataParameter outputID = (IDataParameter)command.Parameters[DocCategoryFields.ID.ToString()];
                connection.Open();
                
                rowaffected = command.ExecuteNonQuery();
                // Writes the new key into the caller's object, so after a true result that object
                // can be passed straight to Update or Delete.
                doccategory.ID = (int)outputID.Value;
            }

            return (rowaffected > 0);
        }

        // CRUD operation
        // Updates a DocCategory object
        public static bool Update(DocCategory doccategory)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            {
                // Matches on ID, so the object must carry a key from a select or from Insert. An
                // ID with no matching row updates nothing and the method returns false.
                string commandstring = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _DocType + "=@DocType" + "  WHERE " + _ID + "=@ID";

                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);

                AddParameter(command, DocCategoryFields.ID.ToString(), doccategory.ID);
                AddParameter(command, DocCategoryFields.Description.ToString(), doccategory.Description);
                AddParameter(command, DocCategoryFields.DocType.ToString(), doccategory.DocType);

                connection.Open();
                rowaffected = command.ExecuteNonQuery();
            }

            return (rowaffected > 0);
        }

        // Deletes a DocCategory object
        public static bool Delete(DocCategory doccategory)
        {
            int rowaffected = 0;
            using (IDbConnection connection = DataAccessLayer.DataConnection.Connection())
            { 
                // Only the object's ID is used; its other properties play no part in the delete.
                string commandstring = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);   
                IDbCommand command = DataAccessLayer.DataConnection.Command(connection, commandstring);
                    
                AddParameter(command, DocCategoryFields.ID.ToString(), doccategory.ID);
                connection.Open();

                rowaffected = command.ExecuteNonQuery();
            }

            return (rowaffected > 0);                                                
        }
        #endregion

        #region business logic

        // Converts an IDataReader object into a DocCategory object
        private static DocCategory ToObject(IDataReader reader)
        {
            DocCategory doccategory = new DocCategory();
            // ID is parsed with no DBNull check. A NULL would become an empty string, and
            // Int32.Parse would throw FormatException.
            doccategory.ID = Int32.Parse( reader[_ID].ToString() );
            // A NULL description leaves the property at whatever value the DocCategory constructor
            // gave it.
            if ( reader[_Description] != DBNull.Value ) { doccategory.Description = reader[_Description].ToString(); }
            // DocType follows the same rule as ID: the value is parsed unconditionally, so a NULL
            // here throws.
            doccategory.DocType = Int32.Parse( reader[_DocType].ToString() );

            return doccategory;
        }

        // Load the one to one objects and returns a loaded DocCategory object
        private static DocCategory LoadObject(DocCategory doccategory)
        {
            // Does no loading and returns the same instance, so callers get exactly what ToObject
            // built.
            return doccategory;
        }

        // Calls 'Load' on each object
        private static List<DocCategory> LoadObjects(List<DocCategory> doccategorys)
        {
            // Builds a fresh list with the same objects in the same order. An empty input gives an
            // empty list.
            List<DocCategory> objdoccategorys = new List<DocCategory>();
            foreach (DocCategory doccategory in doccategorys)
            {
                objdoccategorys.Add(LoadObject(doccategory));
            }

            return objdoccategorys;
        }

        // Returns the comparison operator if it is a known SQL comparison, otherwise throws
        private static string CheckOperator(string operatorType)
        {
            // Null becomes empty, surrounding spaces are removed and letters are upper-cased. For
            // example, " like " becomes "LIKE", and that form is what goes into the SQL.
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            switch (op)
            {
                // Only these exact forms pass. "not like" works because it upper-cases to "NOT
                // LIKE", but "not  like" with two spaces, "==" or an empty string falls through to
                // the throw.
                case "=": case "<": case ">": case "<=": case ">=":
                case "<>": case "!=": case "!<": case "!>":
                case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
        #endregion

    }
}
