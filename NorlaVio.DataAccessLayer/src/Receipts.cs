/*
 * Maps the Receipts table to Receipt entities: each public method opens its own connection in a
 * using block, builds SQL from the static column names, binds values through AddParameter and
 * executes. Reads go row by row through ToObject and leave through LoadObjects or LoadObject.
 * Insert fills in the generated ID, which Update and Delete later use to find the row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    ///<summary>
    ///This class is used to represent  a data access layer object for the Receipts database table.
    ///</summary>
    public class Receipts : DataAccessObject
    {

        #region Table & Column Names
        /// <summary>
        /// Used both in SQL text and as reader keys in ToObject, so each must equal the real column
        /// name.
        /// </summary>
        static private string _tableName = "Receipts";
        static private string _ID = "ID";
        static private string _ReceiptNum = "ReceiptNum";
        static private string _ReceiptDate = "ReceiptDate";
        static private string _InvoiceNum = "InvoiceNum";
        static private string _PaymentType = "PaymentType";
        static private string _Banked = "Banked";
        static private string _UpdateUser = "UpdateUser";
        static private string _Updated = "Updated";

        #endregion

        /// <summary>
        /// Unfiltered read of the whole table; an empty table gives an empty list.
        /// </summary>
        public static List<Receipt> SelectAll()
        {
            List<Receipt> items = new List<Receipt>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(cnn, stmt);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Returns the Receipt whose ID matches, or null when no row was read.
        /// </summary>
        public static Receipt SelectById(int id)
        {
            Receipt receipt = new Receipt();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", id);
                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();

                // Several matching rows would each overwrite the last, leaving the final row read.
                while (reader.Read())
                {
                    receipt = ToObject(reader);
                }
            }

            // With no row read, the new Receipt constructed above is still held, and this test is
            // what turns that case into null; a stored ID of zero or less is also returned as
            // null.
            if (receipt.ID > 0)
                return LoadObject(receipt);
            else
                return null;
        }

        /// <summary>
        /// The enum member name becomes the column name in the WHERE clause, while the value is
        /// sent as a parameter.
        /// </summary>
        public static List<Receipt> SelectBy(Constants.ReceiptFields fieldName, object value)
        {
            List<Receipt> items = new List<Receipt>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        public static List<Receipt> SelectBy(Constants.ReceiptFields fieldName, string operatorType, object value)
        {
            List<Receipt> items = new List<Receipt>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                // CheckOperator is called before cnn.Open, so a rejected operator throws without
                // opening the connection; its result is placed between the column and @value.
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Equality filter whose results come back sorted by sortField, ascending since no
        /// direction is given.
        /// </summary>
        public static List<Receipt> SelectBy(Constants.ReceiptFields fieldName, object value, Constants.ReceiptFields sortField)
        {
            List<Receipt> items = new List<Receipt>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// sortField, like fieldName, is spliced in by its enum name.
        /// </summary>
        public static List<Receipt> SelectBy(Constants.ReceiptFields fieldName, string operatorType, object value, Constants.ReceiptFields sortField)
        {
            List<Receipt> items = new List<Receipt>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Inserts the receipt and stores the generated identity in receipt.ID; true means at least
        /// one row was affected.
        /// </summary>
        public static bool Insert(ref Receipt receipt)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The ID column is omitted so the database assigns it, and SET @ID =
                // SCOPE_IDENTITY() in the same batch copies that new value into the output
                // parameter.
                string stmt = "INSERT INTO " + _tableName + " (" + _ReceiptNum + ", " + _ReceiptDate + ", " + _InvoiceNum + ", " + _PaymentType + ", " + _Banked + ", " + _UpdateUser + ", " + _Updated + ") VALUES (@ReceiptNum, @ReceiptDate, @InvoiceNum, @PaymentType, @Banked, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ReceiptNum", receipt.ReceiptNum);
                AddParameter(cmd, "ReceiptDate", receipt.ReceiptDate);
                AddParameter(cmd, "InvoiceNum", receipt.InvoiceNum);
                AddParameter(cmd, "PaymentType", receipt.PaymentType);
                AddParameter(cmd, "Banked", receipt.Banked);
                AddParameter(cmd, "UpdateUser", receipt.UpdateUser);
                AddParameter(cmd, "Updated", receipt.Updated);

                // The output parameter must be added before execution and is retrieved by the name
                // "ID"; the execute call fills in its value.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];
                cnn.Open();
                count = cmd.ExecuteNonQuery();
                // Must follow ExecuteNonQuery, since the output value is set only when the batch
                // has run.
                receipt.ID = (int)idParam.Value;
            }

            return count > 0;
        }

        /// <summary>
        /// Writes all seven non-ID columns from the entity to the row with the matching ID,
        /// including UpdateUser and Updated, which go in exactly as the entity holds them because
        /// nothing here stamps them; false means no row had that ID.
        /// </summary>
        public static bool Update(Receipt receipt)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "UPDATE " + _tableName + " SET " + _ReceiptNum + "=@ReceiptNum, " + _ReceiptDate + "=@ReceiptDate, " + _InvoiceNum + "=@InvoiceNum, " + _PaymentType + "=@PaymentType, " + _Banked + "=@Banked, " + _UpdateUser + "=@UpdateUser, " + _Updated + "=@Updated WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", receipt.ID);
                AddParameter(cmd, "ReceiptNum", receipt.ReceiptNum);
                AddParameter(cmd, "ReceiptDate", receipt.ReceiptDate);
                AddParameter(cmd, "InvoiceNum", receipt.InvoiceNum);
                AddParameter(cmd, "PaymentType", receipt.PaymentType);
                AddParameter(cmd, "Banked", receipt.Banked);
                AddParameter(cmd, "UpdateUser", receipt.UpdateUser);
                AddParameter(cmd, "Updated", receipt.Updated);

                cnn.Open();
                count = cmd.ExecuteNonQuery();
            }

            return count > 0;
        }

        /// <summary>
        /// Deletes by receipt.ID alone; returns false if no row had that ID.
        /// </summary>
        public static bool Delete(Receipt receipt)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", receipt.ID);
            
                cnn.Open();
                count = cmd.ExecuteNonQuery();
            }

            return count > 0;
        }

        #region Internal Methods

        /// <summary>
        /// Builds a Receipt from the reader's current row, converting each value to a string and
        /// parsing it into the property type.
        /// </summary>
        private static Receipt ToObject(IDataReader reader)
        {
            Receipt receipt = new Receipt();

            // ID has no DBNull check, so every row must supply one.
            receipt.ID = int.Parse(reader[_ID].ToString());
            // A DBNull column is skipped, so the property keeps the value a new Receipt starts
            // with.
            if (reader[_ReceiptNum] != System.DBNull.Value)
                receipt.ReceiptNum = reader[_ReceiptNum].ToString();

            if (reader[_ReceiptDate] != System.DBNull.Value)
                receipt.ReceiptDate = DateTime.Parse(reader[_ReceiptDate].ToString());

            if (reader[_InvoiceNum] != System.DBNull.Value)
                receipt.InvoiceNum = reader[_InvoiceNum].ToString();

            // PaymentType must hold whole-number text for int.Parse, or it throws FormatException.
            if (reader[_PaymentType] != System.DBNull.Value)
                receipt.PaymentType = int.Parse(reader[_PaymentType].ToString());

            // A Boolean value's ToString gives "True" or "False", which bool.Parse accepts; other
            // text such as "1" throws FormatException.
            if (reader[_Banked] != System.DBNull.Value)
                receipt.Banked = bool.Parse(reader[_Banked].ToString());

            if (reader[_UpdateUser] != System.DBNull.Value)
                receipt.UpdateUser = reader[_UpdateUser].ToString();

            if (reader[_Updated] != System.DBNull.Value)
                receipt.Updated = DateTime.Parse(reader[_Updated].ToString());

            return receipt;
        }

        /// <summary>
        /// Passes the receipt through unchanged; both SelectById and the list readers route their
        /// results through it.
        /// </summary>
        private static Receipt LoadObject(Receipt receipt)
        {
            return receipt;
        }

        /// <summary>
        /// Copies the entities into a new list in the same order, each passing through LoadObject.
        /// </summary>
        private static List<Receipt> LoadObjects(List<Receipt> receipts)
        {
            List<Receipt> receiptItems = new List<Receipt>();
            foreach (Receipt receipt in receipts)
            {
                receiptItems.Add(LoadObject(receipt));
            }
            return receiptItems;
        }

        #endregion
    }
}
