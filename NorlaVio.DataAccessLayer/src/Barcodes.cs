/*
 * Reads and writes rows of the Barcodes table, each public method opening a fresh connection from
 * DataConnection and running one SQL statement inside a using block. Rows become Barcode entities
 * in ToObject, and the selects pass them through LoadObject or LoadObjects, which return them
 * unchanged. Single-row lookups by ID or by barcode text return null when no row with a positive
 * ID is read. Generic filters take column names from BarcodeFields member names and operators from
 * the ComparisonOperator whitelist. Insert feeds the generated identity back into the entity.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Barcode data access
    /// </summary>
    public class Barcodes: DataAccessObject
    {

        #region Variables

        /// <summary>
        /// Table and column names used both to build SQL and as reader keys, so they must match the
        /// database schema exactly.
        /// </summary>
        private static string _tableName = "Barcodes";
        private static string _ID = "ID";
        private static string _ProductID = "ProductID";
        private static string _BarCode = "BarCode";

        #endregion


        #region Methods


        /// <summary>
        /// No ORDER BY, so row order is whatever the database returns; an empty table yields an
        /// empty list.
        /// </summary>
        public static List<Barcode> SelectAll()
        {
            List<Barcode> obj = new List<Barcode>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sqlText);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);
        }

        /// <summary>
        /// Select record from the database
        /// </summary>
        public static Barcode SelectById(int id)
        {
            // If several rows matched, the loop would leave the last one in obj; with no rows, obj
            // stays the newly constructed entity.
            Barcode obj = new Barcode();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj = ToObject(reader);
                }
            }

            // A positive ID is taken as proof that a row was read; anything else returns null.
            if (obj.ID > 0)
                return LoadObject(obj);

            return null;
        }

        /// <summary>
        /// Select record from the database by BarCode
        /// </summary>
        public static Barcode SelectByBarcode(string barcode)
        {
            // Looks up by the barcode text rather than the key. If the same text appears on
            // several rows, only the last row read is kept.
            Barcode obj = new Barcode();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The barcode text is sent as a parameter, not spliced into the SQL.
                string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@BarCode", _tableName, _BarCode);

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "BarCode", barcode);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj = ToObject(reader);
                }
            }

            // Returns null when no row carried a positive ID, so callers must check for null.
            if (obj.ID > 0)
                return LoadObject(obj);

            return null;
        }

        public static List<Barcode> SelectBy(Constants.BarcodeFields fieldName, object value)
        {
            List<Barcode> obj = new List<Barcode>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// The operator is validated while the SQL text is built, before the connection is opened,
        /// so an unsupported one throws ArgumentException without a query being run.
        /// </summary>
        public static List<Barcode> SelectBy(Constants.BarcodeFields fieldName, string operatorType, object value)
        {
            List<Barcode> obj = new List<Barcode>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);
        }


        /// <summary>
        /// Equality filter followed by an ascending sort on a second enum-named column.
        /// </summary>
        public static List<Barcode> SelectBy(Constants.BarcodeFields fieldName, object value, Constants.BarcodeFields sortField)
        {
            List<Barcode> obj = new List<Barcode>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Whitelisted operator plus ordering; both column names come from enum members, never from
        /// free text.
        /// </summary>
        public static List<Barcode> SelectBy(Constants.BarcodeFields fieldName, string operatorType, object value, Constants.BarcodeFields sortField)
        {
            List<Barcode> obj = new List<Barcode>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    obj.Add(ToObject(reader));
                }
            }

            return LoadObjects(obj);

        }

        /// <summary>
        /// Insert details to database
        /// </summary>
        public static bool Insert(ref Barcode barcode)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {

                // The insert and SCOPE_IDENTITY run in one batch, so @ID carries the identity
                // created by this statement.
                String sqlText = "INSERT INTO " + _tableName + " (" + _ProductID + ", " + _BarCode + ") " +
                                 "VALUES (@ProductID, @BarCode) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command,"ProductID", barcode.ProductID);
                AddParameter(command, "BarCode", barcode.BarCode);

                // Output parameter for the new key, fetched by name before execution and read
                // after ExecuteNonQuery, once the provider has filled it.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter p = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                i = command.ExecuteNonQuery();
                // Stores the generated ID on the caller's entity; the cast requires the output
                // value to arrive as a boxed int.
                barcode.ID = (int)p.Value;
            }

            // True only when at least one row was reported as inserted.
            return i > 0;
        }

        /// <summary>
        /// Rewrites both data columns of the row matching the entity's ID; returns false when that
        /// ID is not in the table.
        /// </summary>
        public static bool Update(Barcode barcode)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = "UPDATE " + _tableName + " SET " +
                                        _ProductID + "=@ProductID, " +
                                        _BarCode + "=@BarCode WHERE " +
                                         _ID + "=@ID";


                IDbCommand command = DataConnection.Command(connection, sqlText);
                AddParameter(command, "ID", barcode.ID);
                AddParameter(command, "ProductID", barcode.ProductID);
                AddParameter(command, "BarCode", barcode.BarCode);

                connection.Open();
                i = command.ExecuteNonQuery();
            }
            return i > 0;
        }

        /// <summary>
        /// Delete records
        /// </summary>
        public static bool Delete(Barcode barcode)
        {
            // Deletes by ID alone, ignoring the other properties; false when no row matched.
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sqlText);

                AddParameter(command, "ID", barcode.ID);

                connection.Open();
                i = command.ExecuteNonQuery();
            }

            return i > 0;
        }


        /// <summary>
        /// Guards the operator that is concatenated into SQL. Whitespace is collapsed and the text
        /// uppercased, so "&lt;= " becomes "&lt;=" and "not like" becomes "NOT LIKE". Null or any
        /// unlisted operator raises ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = string.Join(" ", (operatorType ?? string.Empty).Split(new[] { ' ', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)).ToUpperInvariant();

            switch (op)
            {
                case "=":
                case "<>":
                case "!=":
                case "<":
                case ">":
                case "<=":
                case ">=":
                case "!<":
                case "!>":
                case "LIKE":
                case "NOT LIKE":
                    // Returns the normalized spelling, so the SQL always contains the uppercased,
                    // single-spaced form.
                    return op;
            }

            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Convert table object to class object
        /// </summary>
        private static Barcode ToObject(IDataReader reader)
        {
            // Maps the current row by column name. ID is parsed unconditionally, while ProductID
            // and BarCode are copied only when not DBNull, otherwise keeping the entity's
            // defaults.
            Barcode barcode = new Barcode();

            barcode.ID = int.Parse(reader[_ID].ToString());

            if (reader[_ProductID] != DBNull.Value)
            {
                // ProductID is parsed from its string form, so a non-integer value throws
                // FormatException.
                barcode.ProductID = int.Parse(reader[_ProductID].ToString());
            }

            if (reader[_BarCode] != DBNull.Value)
            {
                barcode.BarCode = reader[_BarCode].ToString();
            }



            return barcode;
        }

        /// <summary>
        /// Identity step shared by every select; it returns the entity untouched.
        /// </summary>
        private static Barcode LoadObject(Barcode barcode)
        {
            return barcode;
        }


        /// <summary>
        /// Copies the entities into a new list, keeping their order; the same instances are
        /// returned, not copies.
        /// </summary>
        private static List<Barcode> LoadObjects(List<Barcode> barcodes)
        {
            List<Barcode> objs = new List<Barcode>();

            foreach (Barcode barcode in barcodes)
            {
                objs.Add(LoadObject(barcode));
            }
            return objs;

        }

        #endregion
    }
}
