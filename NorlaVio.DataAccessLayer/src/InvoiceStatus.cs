/*
 * Maps rows of the InvoiceStatus table, which holds an ID, a status code and a description, to
 * InvoiceStatu entities and back. Each query opens its own connection inside a using block and
 * converts every row through ToObject. It then returns the list via LoadObjects, which passes each
 * entity through LoadObject into a new list. Filters and sorts use the name of an
 * InvoiceStatuFields member as the column, and the operator overloads pass the operator text
 * through CheckOperator before it joins the SQL. Insert, Update and Delete each run one statement
 * and return true when at least one row changed, with Insert also storing the new identity on the
 * entity.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Exposes only static methods; the private strings below, which name the table and columns
    /// spliced into every statement, are the only state they share.
    /// </summary>
    public class InvoiceStatus : DataAccessObject
    {
        /// <summary>
        /// Each name must match the schema exactly; StatusCode and StatusDescription are read back
        /// as text in ToObject.
        /// </summary>
        private static string _tableName = "InvoiceStatus";
        private static string _ID = "ID";        
        private static string _StatusCode = "StatusCode";        
        private static string _StatusDescription = "StatusDescription";        
        
        /// <summary>
        /// Returns all statuses with no ORDER BY, so row order is whatever the database gives; an
        /// empty table yields an empty list.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceStatu> SelectAll()
        {
            List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceStatus._tableName;
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoicestatuses.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoicestatuses);
        }



        /// <summary>
        /// Returns the status with this key, or null when none is read.
        /// </summary>
        public static NorlaVio.BusinessEntities.InvoiceStatu SelectById(int id)
        {
            NorlaVio.BusinessEntities.InvoiceStatu invoicestatus = new NorlaVio.BusinessEntities.InvoiceStatu();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = string.Format("SELECT * FROM {0} WHERE {1}=@ID", DataAccessLayer.InvoiceStatus._tableName, DataAccessLayer.InvoiceStatus._ID);
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row matches, only the last one is kept.
                while (reader.Read())
                {
                    invoicestatus = ToObject(reader);
                }
            }

            // The ID > 0 test is what turns a missing row into null, which relies on a new
            // InvoiceStatu carrying an ID of zero or less; a stored status with ID 0 would also be
            // reported as missing.
            if (invoicestatus.ID > 0)
            {
                return LoadObject(invoicestatus);
            }
            else
            {
                return null;
            }
        }

        public static List<NorlaVio.BusinessEntities.InvoiceStatu> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceStatuFields fieldName, object value)
        {
            List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceStatus._tableName + " WHERE " + fieldName.ToString () + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoicestatuses.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoicestatuses);
        }

        /// <summary>
        /// CheckOperator is called while the SQL string is built, before conn.Open, so any
        /// exception it throws ends the call with the connection unopened, and the using block
        /// still disposes it.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceStatu> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceStatuFields fieldName, string operatorType, object value)
        {            
            List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceStatus._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoicestatuses.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoicestatuses);
        }        
        
        /// <summary>
        /// Sorts by the name of sortField with no direction appended, which SQL treats as
        /// ascending.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceStatu> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceStatuFields fieldName, object value, NorlaVio.BusinessEntities.Constants.InvoiceStatuFields sortField)
        {
            List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceStatus._tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoicestatuses.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoicestatuses);
        }

        public static List<NorlaVio.BusinessEntities.InvoiceStatu> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceStatuFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.InvoiceStatuFields sortField)
        {
            List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceStatus._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoicestatuses.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoicestatuses);
        }        
        
        public static bool Insert(ref NorlaVio.BusinessEntities.InvoiceStatu invoicestatu)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "INSERT INTO " + DataAccessLayer.InvoiceStatus._tableName + " (" + DataAccessLayer.InvoiceStatus._StatusCode + ", " + DataAccessLayer.InvoiceStatus._StatusDescription + ") VALUES (@StatusCode, @StatusDescription) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);                
                AddParameter(cmd, "StatusCode", invoicestatu.StatusCode);                
                AddParameter(cmd, "StatusDescription", invoicestatu.StatusDescription);                
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                // The count comes from the INSERT alone, so a successful insert returns true.
                rowsAffected = cmd.ExecuteNonQuery();
                invoicestatu.ID = (int)outputID.Value;
            }

            return (rowsAffected > 0);
        }

        /// <summary>
        /// Rewrites both text columns of the row matching invoicestatu.ID; false means no row has
        /// that ID.
        /// </summary>
        public static bool Update(NorlaVio.BusinessEntities.InvoiceStatu invoicestatu)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "UPDATE " + DataAccessLayer.InvoiceStatus._tableName + " SET " + DataAccessLayer.InvoiceStatus._StatusCode + "=@StatusCode, " + DataAccessLayer.InvoiceStatus._StatusDescription + "=@StatusDescription WHERE " + DataAccessLayer.InvoiceStatus._ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);                
                AddParameter(cmd, "ID", invoicestatu.ID);                
                AddParameter(cmd, "StatusCode", invoicestatu.StatusCode);                
                AddParameter(cmd, "StatusDescription", invoicestatu.StatusDescription);                
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return (rowsAffected > 0);
        }

        /// <summary>
        /// Deletes by ID alone; the code and description on the entity play no part.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.InvoiceStatu invoicestatu)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = string.Format("DELETE FROM {0} WHERE {1}=@ID", DataAccessLayer.InvoiceStatus._tableName, DataAccessLayer.InvoiceStatus._ID);
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "ID", invoicestatu.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return (rowsAffected > 0);
        }

        
        /// <summary>
        /// ID must be non-null, since it is parsed with no DBNull check. A NULL StatusCode or
        /// StatusDescription is skipped, leaving that property at its constructed value rather than
        /// the empty string DBNull.ToString would give.
        /// </summary>
        private static NorlaVio.BusinessEntities.InvoiceStatu ToObject(IDataReader reader)
        {
            NorlaVio.BusinessEntities.InvoiceStatu invoicestatus = new NorlaVio.BusinessEntities.InvoiceStatu();
            invoicestatus.ID = Int32.Parse(reader[DataAccessLayer.InvoiceStatus._ID].ToString());            
            if (reader[DataAccessLayer.InvoiceStatus._StatusCode] != DBNull.Value)
            {
                invoicestatus.StatusCode = reader[DataAccessLayer.InvoiceStatus._StatusCode].ToString();
            }
            if (reader[DataAccessLayer.InvoiceStatus._StatusDescription] != DBNull.Value)
            {
                invoicestatus.StatusDescription = reader[DataAccessLayer.InvoiceStatus._StatusDescription].ToString();
            }

            return invoicestatus;
        }

        /// <summary>
        /// Returns the same instance; every select passes its results through here, so loading
        /// added in this method applies to all of them.
        /// </summary>
        private static NorlaVio.BusinessEntities.InvoiceStatu LoadObject(NorlaVio.BusinessEntities.InvoiceStatu invoicestatus)
        {
            return invoicestatus;
        }

        /// <summary>
        /// Builds a new list that keeps the input's order and count; an empty input gives an empty
        /// list.
        /// </summary>
        private static List<NorlaVio.BusinessEntities.InvoiceStatu> LoadObjects(List<NorlaVio.BusinessEntities.InvoiceStatu> invoicestatuses)
        {
            List<NorlaVio.BusinessEntities.InvoiceStatu> returnInvoiceStatuses = new List<NorlaVio.BusinessEntities.InvoiceStatu>();
            foreach (NorlaVio.BusinessEntities.InvoiceStatu curInvoiceStatus in invoicestatuses)
            {
                returnInvoiceStatuses.Add(LoadObject(curInvoiceStatus));
            }

            return returnInvoiceStatuses;
        }
    }
}
