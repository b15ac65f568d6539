/*
 * Maps rows of the QuoteItem table to QuoteItem objects and back, using plain ADO.NET commands.
 * Each public method opens its own connection in a using block, builds SQL text from the static
 * table and column names, binds values through AddParameter and runs the command. Reads turn every
 * row into an object with ToObject; the list-returning reads then pass their results through
 * LoadObjects, and SelectById passes its single result through LoadObject. Filtered reads take one
 * to three field, operator and value conditions, with each operator passed through CheckOperator.
 * Insert, Update and the deletes report success as whether the statement affected at least one
 * row.
 */
#region

using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

#endregion

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All data methods are static, so callers never need an instance; the public constructor sets
    /// nothing. AddParameter and CheckOperator are called unqualified and come from the
    /// DataAccessObject base.
    /// </summary>
    public class QuoteItems : DataAccessObject
    {
        #region Constructors

        /// <summary>
        /// Constructor
        /// </summary>
        public QuoteItems()
        {
        }

        #endregion

        #region "Fields"

        /// <summary>
        /// Table name placed into every statement this class builds.
        /// </summary>
        private static string _tableName = "QuoteItem";

        /// <summary>
        /// Column names shared by ToObject, Insert, Update, SelectById and Delete as both SQL
        /// column names and reader keys. The filter methods use the text of their field arguments
        /// instead, so both must name the same columns for filters to work.
        /// </summary>
        private static string _ID = "ID";
        private static string _QuoteID = "QuoteID";
        private static string _EmployeeID = "EmployeeID";
        private static string _StockItemID = "StockItemID";
        private static string _Quantity = "Quantity";
        private static string _ItemCost = "ItemCost";
        private static string _ItemPrice = "ItemPrice";
        private static string _DateToOrderBy = "DateToOrderBy";
        private static string _DateRequiredBy = "DateRequiredBy";
        private static string _ItemNotes = "ItemNotes";

        #endregion

        #region "Select Methods"

        /// <summary>
        /// Reads every row with no filter or ordering; an empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<QuoteItem> SelectAll()
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            // All rows are copied into the list before the using block disposes the connection, so
            // the returned objects need no open reader.
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Looks up one row by primary key, binding the id as the ID parameter.
        /// </summary>
        public static QuoteItem SelectById(int id)
        {
            QuoteItem quoteitem = new QuoteItem();
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "ID", id);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                // If more than one row matched, each pass overwrites the object, so only the last
                // row read is kept.
                while (dbReader.Read())
                {
                    quoteitem = QuoteItems.ToObject(dbReader);
                }
            }
            // Returns null unless the object left after reading has an ID above zero, so a caller
            // must check for null when the id is not found.
            if (quoteitem.ID > 0)
                return LoadObject(quoteitem);
            else
                return null;
        }

        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName, object value)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value", value);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Same as the equality filter, but the comparison operator comes from the caller.
        /// </summary>
        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName, string operatorType, object value)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                // The operator text goes through CheckOperator before being placed between the
                // column and @value.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value", value);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName1, string operatorType1, object value1, Constants.QuoteItemFields fieldName2, string operatorType2, object value2)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value1", value1);
                AddParameter(dbCommand, "@value2", value2);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Like the two-condition filter, but joinOperand is placed as given between the
        /// conditions, so a caller can pass "OR" to match rows meeting either one.
        /// </summary>
        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.QuoteItemFields fieldName2, string operatorType2, object value2)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                // For example, joinOperand "OR" yields "WHERE <field1> <op1> @value1  OR <field2>
                // <op2> @value2"; the extra spaces do not affect the SQL.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value1", value1);
                AddParameter(dbCommand, "@value2", value2);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Three conditions with two caller-given joins and no parentheses, so SQL precedence
        /// applies: AND binds tighter than OR, and "A OR B AND C" means A OR (B AND C).
        /// </summary>
        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.QuoteItemFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.QuoteItemFields fieldName3, string operatorType3, object value3)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                // Values are bound as @value1 to @value3 in the same order as the conditions.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value1", value1);
                AddParameter(dbCommand, "@value2", value2);
                AddParameter(dbCommand, "@value3", value3);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Equality filter whose results are sorted by sortField; with no direction given, SQL
        /// sorts ascending.
        /// </summary>
        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName, object value, Constants.QuoteItemFields sortField)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value", value);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        /// <summary>
        /// Filter with a caller-chosen operator, sorted ascending by sortField.
        /// </summary>
        public static List<QuoteItem> SelectBy(Constants.QuoteItemFields fieldName, string operatorType, object value, Constants.QuoteItemFields sortField)
        {
            List<QuoteItem> quoteitems = new List<QuoteItem>();

            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                AddParameter(dbCommand, "@value", value);
                dbConnection.Open();
                IDataReader dbReader = dbCommand.ExecuteReader();
                while (dbReader.Read())
                {
                    quoteitems.Add(QuoteItems.ToObject(dbReader));
                }
            }

            return LoadObjects(quoteitems);
        }

        #endregion

        /// <summary>
        /// Inserts the item and writes the database-assigned key back into quoteitem.ID; returns
        /// true when the insert affected a row.
        /// </summary>
        public static bool Insert(ref QuoteItem quoteitem)
        {
            int id = 0;
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                // ID is left out of the column list so the database assigns it. SET @ID =
                // SCOPE_IDENTITY() runs in the same batch and copies that new key into the output
                // parameter.
                string cmdText = "" +
                    "INSERT INTO " + _tableName +
                    " (" +
                    _QuoteID + ", " +
                    _EmployeeID + ", " +
                    _StockItemID + ", " +
                    _Quantity + ", " +
                    _ItemCost + ", " +
                    _ItemPrice + ", " +
                    _DateToOrderBy + ", " +
                    _DateRequiredBy + ", " +
                    _ItemNotes +
                    ") VALUES (@QuoteID, @EmployeeID, @StockItemID, @Quantity, @ItemCost, @ItemPrice, @DateToOrderBy, @DateRequiredBy, @ItemNotes) SET @ID = SCOPE_IDENTITY();";

                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);

                AddParameter(dbCommand, "QuoteID", quoteitem.QuoteID);
                AddParameter(dbCommand, "EmployeeID", quoteitem.EmployeeID);
                AddParameter(dbCommand, "StockItemID", quoteitem.StockItemID);
                AddParameter(dbCommand, "Quantity", quoteitem.Quantity);
                AddParameter(dbCommand, "ItemCost", quoteitem.ItemCost);
                AddParameter(dbCommand, "ItemPrice", quoteitem.ItemPrice);
                AddParameter(dbCommand, "DateToOrderBy", quoteitem.DateToOrderBy);
                AddParameter(dbCommand, "DateRequiredBy", quoteitem.DateRequiredBy);
                AddParameter(dbCommand, "ItemNotes", quoteitem.ItemNotes);
                // The output parameter is declared Int32 with no starting value; the batch fills
                // it.
                AddParameter(dbCommand, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter object is fetched before execution so its value can be read once
                // the command has run.
                IDataParameter dbID = (IDataParameter)(dbCommand.Parameters["ID"]);

                dbConnection.Open();
                // ExecuteNonQuery returns the number of rows affected, which is 1 for a successful
                // single-row insert.
                id = dbCommand.ExecuteNonQuery();
                // Reads the new key from the output parameter and stores it on the caller's
                // object.
                quoteitem.ID = (int)dbID.Value;
            }
            return id > 0;
        }

        /// <summary>
        /// Overwrites all nine data columns from the object on the row whose key equals
        /// quoteitem.ID. Returns false when no row has that key, since zero rows are affected.
        /// </summary>
        public static bool Update(QuoteItem quoteitem)
        {
            int id = 0;
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "" +
                                 "UPDATE " + _tableName +
                                 " SET " +
                    _QuoteID + "=@QuoteID, " +
                    _EmployeeID + "=@EmployeeID, " +
                    _StockItemID + "=@StockItemID, " +
                    _Quantity + "=@Quantity, " +
                    _ItemCost + "=@ItemCost, " +
                    _ItemPrice + "=@ItemPrice, " +
                    _DateToOrderBy + "=@DateToOrderBy, " +
                    _DateRequiredBy + "=@DateRequiredBy, " +
                    _ItemNotes + "=@ItemNotes WHERE " +
                    _ID + "=@ID";

                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);

                // ID is bound first but only used in the WHERE clause; it is never changed by the
                // update.
                AddParameter(dbCommand, "ID", quoteitem.ID);
                AddParameter(dbCommand, "QuoteID", quoteitem.QuoteID);
                AddParameter(dbCommand, "EmployeeID", quoteitem.EmployeeID);
                AddParameter(dbCommand, "StockItemID", quoteitem.StockItemID);
                AddParameter(dbCommand, "Quantity", quoteitem.Quantity);
                AddParameter(dbCommand, "ItemCost", quoteitem.ItemCost);
                AddParameter(dbCommand, "ItemPrice", quoteitem.ItemPrice);
                AddParameter(dbCommand, "DateToOrderBy", quoteitem.DateToOrderBy);
                AddParameter(dbCommand, "DateRequiredBy", quoteitem.DateRequiredBy);
                AddParameter(dbCommand, "ItemNotes", quoteitem.ItemNotes);

                dbConnection.Open();
                id = dbCommand.ExecuteNonQuery();
            }
            return id > 0;
        }

        /// <summary>
        /// Deletes by key alone; only quoteitem.ID is read from the argument, and false means no
        /// row had that key.
        /// </summary>
        public static bool Delete(QuoteItem quoteitem)
        {
            int id = 0;
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);

                AddParameter(dbCommand, "ID", quoteitem.ID);
                dbConnection.Open();
                id = dbCommand.ExecuteNonQuery();
            }
            return id > 0;
        }

        /// <summary>
        /// Removes every row. Returns false on an already empty table, because zero rows are
        /// affected even though the statement succeeded.
        /// </summary>
        public static bool DeleteAll()
        {
            int id = 0;
            using (IDbConnection dbConnection = DataConnection.Connection())
            {
                string cmdText = "DELETE FROM " + _tableName;
                IDbCommand dbCommand = DataConnection.Command(dbConnection, cmdText);
                dbConnection.Open();
                id = dbCommand.ExecuteNonQuery();
            }
            return id > 0;
        }

        /// <summary>
        /// Builds a QuoteItem from the current reader row. Each value is turned into text with
        /// ToString and parsed back into the property's type.
        /// </summary>
        private static QuoteItem ToObject(IDataReader reader)
        {
            QuoteItem quoteitem = new QuoteItem();
            // ID is parsed without a DBNull check. Every other column is skipped when it is
            // DBNull, leaving that property at whatever a new QuoteItem holds.
            quoteitem.ID = int.Parse(reader[_ID].ToString());
            if (reader[_QuoteID] != DBNull.Value)
                quoteitem.QuoteID = int.Parse(reader[_QuoteID].ToString());

            if (reader[_EmployeeID] != DBNull.Value)
                quoteitem.EmployeeID = int.Parse(reader[_EmployeeID].ToString());

            if (reader[_StockItemID] != DBNull.Value)
                quoteitem.StockItemID = int.Parse(reader[_StockItemID].ToString());

            // Quantity, cost and price are parsed as decimal from their text form, so they keep
            // their fractional digits.
            if (reader[_Quantity] != DBNull.Value)
                quoteitem.Quantity = decimal.Parse(reader[_Quantity].ToString());

            if (reader[_ItemCost] != DBNull.Value)
                quoteitem.ItemCost = decimal.Parse(reader[_ItemCost].ToString());

            if (reader[_ItemPrice] != DBNull.Value)
                quoteitem.ItemPrice = decimal.Parse(reader[_ItemPrice].ToString());

            // Both dates are formatted to text and parsed back, using the same current culture for
            // each step.
            if (reader[_DateToOrderBy] != DBNull.Value)
                quoteitem.DateToOrderBy = DateTime.Parse(reader[_DateToOrderBy].ToString());

            if (reader[_DateRequiredBy] != DBNull.Value)
                quoteitem.DateRequiredBy = DateTime.Parse(reader[_DateRequiredBy].ToString());

            // Notes are copied as text; a null column leaves ItemNotes unset.
            if (reader[_ItemNotes] != DBNull.Value)
                quoteitem.ItemNotes = reader[_ItemNotes].ToString();

            return quoteitem;
        }

        private static QuoteItem LoadObject(QuoteItem quoteitem)
        {            
            
            return quoteitem;
        }

        /// <summary>
        /// Builds a new list by passing each item through LoadObject in the original order, so it
        /// has the same count as the input.
        /// </summary>
        private static List<QuoteItem> LoadObjects(List<QuoteItem> quoteitems)
        {
            List<QuoteItem> returnItems = new List<QuoteItem>();
            foreach (var quoteitem in quoteitems)
            {
                returnItems.Add(LoadObject(quoteitem));
            }

            return returnItems;
        }
    }
}
