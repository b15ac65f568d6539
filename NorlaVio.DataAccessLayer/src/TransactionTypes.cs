/*
 * Reads and writes rows of the TransactionTypes table as TransactionType objects through three
 * columns: an ID, a group text and a description text. Each method opens its own connection in a
 * using block, builds SQL from the column-name fields and binds values with the inherited
 * AddParameter helper. It then either maps reader rows through ToObject and LoadObjects or reports
 * whether ExecuteNonQuery affected any row. Filtered selects splice a TransactionTypeFields member
 * name, a sort field and an operator checked by ComparisonOperator into the SQL text, and bind
 * only the compared value.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    public class TransactionTypes : DataAccessObject
    {
        #region Private Constants
        /// <summary>
        /// Names used both in the SQL text and for the reader lookups in ToObject.
        /// </summary>
        private static string _tableName       = "TransactionTypes";
        private static string _ID              = "ID";
        private static string _TransactionTypeGroup  = "TransactionTypeGroup";
        private static string _TransactionTypeDescrip = "TransactionTypeDescrip";

        #endregion
        #region Public Methods

        /// <summary>
        /// Returns all rows, fully read while the connection is open; an empty table gives an empty
        /// list.
        /// </summary>
        public static List<TransactionType> SelectAll()
        {
            List<TransactionType> transactionTypes = new List<TransactionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    transactionTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(transactionTypes);
        }

        /// <summary>
        /// Key lookup starting from a default-constructed placeholder. When no row matches, the
        /// placeholder's ID is tested, and anything not above zero returns null.
        /// </summary>
        public static TransactionType SelectById(int id)
        {
            TransactionType transactiontype = new TransactionType();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "ID", id);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Overwrites the placeholder with each row read, leaving the last one.
                    transactiontype = ToObject(reader);
                }
            }

            if (transactiontype.ID > 0)
                return LoadObject(transactiontype);
            else
                return null;
        }

        /// <summary>
        /// Equality filter whose column is the enum member's name as text. A member name that is
        /// not a column of this table makes the database reject the command when it runs.
        /// </summary>
        public static List<TransactionType> SelectBy(TransactionTypeFields fieldName, object value)
        {
            List<TransactionType> transactiontypes = new List<TransactionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    transactiontypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(transactiontypes);
        }

        /// <summary>
        /// Operator filter; ComparisonOperator throws ArgumentException for text outside its list
        /// before the connection is opened.
        /// </summary>
        public static List<TransactionType> SelectBy(TransactionTypeFields fieldName, string operatorType, object value)
        {
            List<TransactionType> transactiontypes = new List<TransactionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    transactiontypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(transactiontypes);
        }

        /// <summary>
        /// Equality filter sorted by the column named by sortField; with no direction given, SQL
        /// sorts ascending.
        /// </summary>
        public static List<TransactionType> SelectBy(TransactionTypeFields fieldName, object value, TransactionTypeFields sortField)
        {
            List<TransactionType> transactiontypes = new List<TransactionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    transactiontypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(transactiontypes);
        }

        /// <summary>
        /// Operator filter plus ORDER BY; column, operator and sort text are spliced in, and only
        /// value is bound as a parameter.
        /// </summary>
        public static List<TransactionType> SelectBy(TransactionTypeFields fieldName, string operatorType, object value, TransactionTypeFields sortField)
        {
            List<TransactionType> transactiontypes = new List<TransactionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sqlSelect);

                AddParameter(cmd, "@value", value);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    transactiontypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(transactiontypes);
        }

        public static bool Insert(ref TransactionType transactiontype)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlInsert = "INSERT INTO " + _tableName + " (" + _TransactionTypeGroup + ", " + _TransactionTypeDescrip +
                    ") VALUES (@TransactionTypeGroup, @TransactionTypeDescrip) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sqlInsert);

                AddParameter(cmd, "TransactionTypeGroup", transactiontype.TransactionTypeGroup);
                AddParameter(cmd, "TransactionTypeDescrip", transactiontype.TransactionTypeDescrip);

                //Return the ID via Scope Identity - When retrieving scope-identity, the type is decimal
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // Taken before execution so Value can be read afterwards; the (int) cast throws
                // InvalidCastException if the provider does not return a boxed Int32, such as when
                // it returns DBNull.
                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();

                count = cmd.ExecuteNonQuery();
                transactiontype.ID = (int)outputParam.Value;
            }
            return count > 0;
        }

        /// <summary>
        /// Overwrites both text columns of the row with the given ID and returns false when no row
        /// has that ID.
        /// </summary>
        public static bool Update(TransactionType transactiontype)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlUpdate = "UPDATE " + _tableName + " SET " + _TransactionTypeGroup + "=@TransactionTypeGroup, " + _TransactionTypeDescrip + "=@TransactionTypeDescrip WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sqlUpdate);

                AddParameter(cmd, "ID", transactiontype.ID);
                AddParameter(cmd, "TransactionTypeGroup", transactiontype.TransactionTypeGroup);
                AddParameter(cmd, "TransactionTypeDescrip", transactiontype.TransactionTypeDescrip);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }

        /// <summary>
        /// Removes the row whose ID equals transactiontype.ID; nothing else on the object is used.
        /// </summary>
        public static bool Delete(TransactionType transactiontype)
        {
            int count = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sqlDelete = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sqlDelete);

                AddParameter(cmd, "ID", transactiontype.ID);

                conn.Open();

                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }

        #endregion
        #region Private Static Methods

        /// <summary>
        /// Maps the current row. ID must be non-null, because DBNull becomes empty text that
        /// int.Parse rejects, while a NULL group or description leaves that member as constructed.
        /// </summary>
        private static TransactionType ToObject(IDataReader reader)
        {
            TransactionType t = new TransactionType();

            t.ID = int.Parse(reader[_ID].ToString());
            if (reader[_TransactionTypeGroup] != DBNull.Value)
                t.TransactionTypeGroup = reader[_TransactionTypeGroup].ToString();
            if (reader[_TransactionTypeDescrip] != DBNull.Value)
                t.TransactionTypeDescrip = reader[_TransactionTypeDescrip].ToString();

            return t;
        }

        /// <summary>
        /// Maps operator text onto the fixed list after trimming and a case-insensitive match,
        /// returning the list's spelling, so " like " gives LIKE. Null, empty and unmatched text
        /// throw ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string[] operators = { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };
            string op = operatorType == null ? null : operatorType.Trim();
            foreach (string o in operators)
            {
                if (string.Equals(o, op, StringComparison.OrdinalIgnoreCase))
                    return o;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Identity pass-through applied to every object the select methods return.
        /// </summary>
        private static TransactionType LoadObject(TransactionType transactiontype)
        {
            return transactiontype;
        }

        /// <summary>
        /// Returns a new list with the same elements in the same order, each passed through
        /// LoadObject.
        /// </summary>
        private static List<TransactionType> LoadObjects(List<TransactionType> transactiontypes)
        {
            List<TransactionType> fullTransactionTypes = new List<TransactionType>();

            foreach (TransactionType t in transactiontypes)
            {
                fullTransactionTypes.Add(LoadObject(t));
            }

            return fullTransactionTypes;
        }
        #endregion
    }
}
