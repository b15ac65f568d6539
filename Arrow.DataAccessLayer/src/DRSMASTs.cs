/*
 * Reads and writes rows of the DRSMASTs table, one customer record per row with an integer key
 * RECNUM and ten text columns. Every method opens its own connection from DataConnection, builds
 * SQL from the column-name fields, binds values through the AddParameter helpers of
 * DataAccessObject, and lets its using block close the connection. Reads map each row with
 * ToObject and then pass the results through LoadObject or LoadObjects. Insert writes the
 * generated key back into the caller's object. Update and Delete match on RECNUM, so they act on
 * objects that came from Insert or from a select.
 */
using System;
using System.Data;
using System.Collections.Generic;
using Arrow.BusinessEntities;
using Arrow.BusinessEntities.Constants;

namespace Arrow.DataAccessLayer
{
    public class DRSMASTs : DataAccessObject
    {
        /// <summary>
        /// Table and column names are kept here once so that the SQL built below and the reader
        /// lookups in ToObject use the same spelling. RECNUM is the key, and neither Insert nor
        /// Update writes it.
        /// </summary>
        private static string _tableName = @"DRSMASTs";

        private static string _RECNUM = @"RECNUM";
        private static string _CUSTOMER_CODE = @"CUSTOMER_CODE";
        private static string _CUSTOMER_ALPHA = @"CUSTOMER_ALPHA";
        private static string _CUSTOMER_NAME = @"CUSTOMER_NAME";
        private static string _CONTACT_NAME = @"CONTACT_NAME";
        private static string _PHONE_NUMBER = @"PHONE_NUMBER";
        private static string _PAYMENT_TERMS = @"PAYMENT_TERMS";
        private static string _STREET = @"STREET";
        private static string _SUBURB = @"SUBURB";
        private static string _CITY = @"CITY";
        private static string _POSTCODE = @"POSTCODE";

        /// <summary>
        /// Returns every row in whatever order the database gives, since no ORDER BY is added. An
        /// empty table gives an empty list, not null.
        /// </summary>
        public static List<DRSMAST> SelectAll()
        {
            List<DRSMAST> results = new List<DRSMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(DRSMASTs.ToObject(reader));
                }
            }
			
            return DRSMASTs.LoadObjects(results);
        }

        /// <summary>
        /// Looks up one record by key and returns null when none is found.
        /// </summary>
        public static DRSMAST SelectById(int id)
        {
            // A fresh DRSMAST is the fallback when no row matches. The RECNUM > 0 test below then
            // decides between the found record and null.
            DRSMAST result = new DRSMAST();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@RECNUM", _tableName, _RECNUM);
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "RECNUM", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // RECNUM is the key, so at most one row is expected. If more came back, the last
                // one read would win.
                while (reader.Read())
                {
                    result = DRSMASTs.ToObject(reader);
                }
            }

            // Only a positive key counts as found, so a row with RECNUM 0 or below is also
            // reported as null.
            if (result.RECNUM > 0)
            {
                return DRSMASTs.LoadObject(result);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Matches rows whose column equals value. The column name is the enum member's name, so
        /// each DRSMASTFields member must be spelled exactly like a column. The value is bound as a
        /// parameter.
        /// </summary>
        public static List<DRSMAST> SelectBy(DRSMASTFields fieldName, object value)
        {
            List<DRSMAST> results = new List<DRSMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, fieldName CITY gives SELECT * FROM DRSMASTs WHERE CITY = @value.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(DRSMASTs.ToObject(reader));
                }
            }
			
            return DRSMASTs.LoadObjects(results);
        }

        /// <summary>
        /// operatorType must be a known operator, for example "&lt;" or "LIKE" (CheckOperator throws
        /// otherwise); only the value is passed as a parameter.
        /// </summary>
        public static List<DRSMAST> SelectBy(DRSMASTFields fieldName, string operatorType, object value)
        {
            List<DRSMAST> results = new List<DRSMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // With operatorType " like " and fieldName CUSTOMER_NAME this becomes SELECT *
                // FROM DRSMASTs WHERE CUSTOMER_NAME LIKE @value, because CheckOperator trims and
                // upper-cases. Any % wildcards must be inside value.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(DRSMASTs.ToObject(reader));
                }
            }
			
            return DRSMASTs.LoadObjects(results);
        }

        /// <summary>
        /// Same as the two-argument form, but sorted ascending by sortField. Like fieldName,
        /// sortField is spliced in by its enum name.
        /// </summary>
        public static List<DRSMAST> SelectBy(DRSMASTFields fieldName, object value, DRSMASTFields sortField)
        {
            List<DRSMAST> results = new List<DRSMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(DRSMASTs.ToObject(reader));
                }
            }
			
            return DRSMASTs.LoadObjects(results);
        }

        /// <summary>
        /// Combines the checked operator with sorting. An unsupported operatorType throws
        /// ArgumentException while the SQL is built, before the connection is opened.
        /// </summary>
        public static List<DRSMAST> SelectBy(DRSMASTFields fieldName, string operatorType, object value, DRSMASTFields sortField)
        {
            List<DRSMAST> results = new List<DRSMAST>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(DRSMASTs.ToObject(reader));
                }
            }
			
            return DRSMASTs.LoadObjects(results);
        }
		
        /// <summary>
        /// Adds a new row from every field except RECNUM, then stores the key the database
        /// generated back into the caller's object, which is why it is passed by ref. Returns true
        /// when at least one row was written.
        /// </summary>
        public static bool Insert(ref DRSMAST drsmast)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY is SQL Server syntax, so this statement needs the SqlClient
                // provider. It fills the output parameter @RECNUM with the identity created by
                // this INSERT in the same scope.
                string sql = "INSERT INTO " + _tableName + " (" + _CUSTOMER_CODE + ", " + _CUSTOMER_ALPHA + ", " + _CUSTOMER_NAME + ", " + _CONTACT_NAME + ", " + _PHONE_NUMBER + ", " + _PAYMENT_TERMS + ", " + _STREET + ", " + _SUBURB + ", " + _CITY + ", " + _POSTCODE + ") VALUES (@CUSTOMER_CODE, @CUSTOMER_ALPHA, @CUSTOMER_NAME, @CONTACT_NAME, @PHONE_NUMBER, @PAYMENT_TERMS, @STREET, @SUBURB, @CITY, @POSTCODE) SET @RECNUM = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                
                DRSMASTs.AddParameter(command, "CUSTOMER_CODE", drsmast.CUSTOMER_CODE);
                DRSMASTs.AddParameter(command, "CUSTOMER_ALPHA", drsmast.CUSTOMER_ALPHA);
                DRSMASTs.AddParameter(command, "CUSTOMER_NAME", drsmast.CUSTOMER_NAME);
                DRSMASTs.AddParameter(command, "CONTACT_NAME", drsmast.CONTACT_NAME);
                DRSMASTs.AddParameter(command, "PHONE_NUMBER", drsmast.PHONE_NUMBER);
                DRSMASTs.AddParameter(command, "PAYMENT_TERMS", drsmast.PAYMENT_TERMS);
                DRSMASTs.AddParameter(command, "STREET", drsmast.STREET);
                DRSMASTs.AddParameter(command, "SUBURB", drsmast.SUBURB);
                DRSMASTs.AddParameter(command, "CITY", drsmast.CITY);
                DRSMASTs.AddParameter(command, "POSTCODE", drsmast.POSTCODE);
                // The output parameter is added last, with no value and typed Int32, so that the
                // database can fill it. It is looked up again by name so its value can be read
                // after execution.
                DRSMASTs.AddParameter(command, "RECNUM", null, System.Data.DbType.Int32, ParameterDirection.Output);
                IDataParameter outputParam = (IDataParameter)command.Parameters["RECNUM"];
                connection.Open();
                rows = command.ExecuteNonQuery();

                // This is read only after ExecuteNonQuery returns, because output parameters are
                // filled at that point. The cast expects a non-null integer.
                drsmast.RECNUM = (int)outputParam.Value;
            }
			
            return rows > 0;
        }
        
        /// <summary>
        /// Overwrites all ten data columns of the row whose RECNUM matches. Returns false when no
        /// row has that key.
        /// </summary>
        public static bool Update(DRSMAST drsmast)  
        {
            int rows = 0;
			
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET " + _CUSTOMER_CODE + "=@CUSTOMER_CODE, " + _CUSTOMER_ALPHA + "=@CUSTOMER_ALPHA, " + _CUSTOMER_NAME + "=@CUSTOMER_NAME, " + _CONTACT_NAME + "=@CONTACT_NAME, " + _PHONE_NUMBER + "=@PHONE_NUMBER, " + _PAYMENT_TERMS + "=@PAYMENT_TERMS, " + _STREET + "=@STREET, " + _SUBURB + "=@SUBURB, " + _CITY + "=@CITY, " + _POSTCODE + "=@POSTCODE WHERE " + _RECNUM + "=@RECNUM";
                IDbCommand command = DataConnection.Command(connection, sql);
                
                DRSMASTs.AddParameter(command, "RECNUM", drsmast.RECNUM);
                DRSMASTs.AddParameter(command, "CUSTOMER_CODE", drsmast.CUSTOMER_CODE);
                DRSMASTs.AddParameter(command, "CUSTOMER_ALPHA", drsmast.CUSTOMER_ALPHA);
                DRSMASTs.AddParameter(command, "CUSTOMER_NAME", drsmast.CUSTOMER_NAME);
                DRSMASTs.AddParameter(command, "CONTACT_NAME", drsmast.CONTACT_NAME);
                DRSMASTs.AddParameter(command, "PHONE_NUMBER", drsmast.PHONE_NUMBER);
                DRSMASTs.AddParameter(command, "PAYMENT_TERMS", drsmast.PAYMENT_TERMS);
                DRSMASTs.AddParameter(command, "STREET", drsmast.STREET);
                DRSMASTs.AddParameter(command, "SUBURB", drsmast.SUBURB);
                DRSMASTs.AddParameter(command, "CITY", drsmast.CITY);
                DRSMASTs.AddParameter(command, "POSTCODE", drsmast.POSTCODE);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }
			
            return rows > 0;
        }
		
        /// <summary>
        /// Removes a row by key only; the other fields of drsmast are ignored. Returns false if no
        /// row matched.
        /// </summary>
        public static bool Delete(DRSMAST drsmast)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@RECNUM", _tableName, _RECNUM);
                IDbCommand command = DataConnection.Command(connection, sql);
                DRSMASTs.AddParameter(command, "RECNUM", drsmast.RECNUM);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }
			
            return rows > 0;
        }

        /// <summary>
        /// Maps the current reader row to a new DRSMAST. RECNUM goes through its text form into
        /// Int32.Parse, so it must be non-null and within Int32 range. Each other column is copied
        /// as text only when it is not DBNull; otherwise the property keeps its default.
        /// </summary>
        private static DRSMAST ToObject(IDataReader reader)
        {
            DRSMAST drsmast = new DRSMAST();

            drsmast.RECNUM = System.Int32.Parse(reader[_RECNUM].ToString());
            
            if (reader[_CUSTOMER_CODE] != System.DBNull.Value) {
                drsmast.CUSTOMER_CODE = reader[_CUSTOMER_CODE].ToString();
            }
            
            if (reader[_CUSTOMER_ALPHA] != System.DBNull.Value) {
                drsmast.CUSTOMER_ALPHA = reader[_CUSTOMER_ALPHA].ToString();
            }
            
            if (reader[_CUSTOMER_NAME] != System.DBNull.Value) {
                drsmast.CUSTOMER_NAME = reader[_CUSTOMER_NAME].ToString();
            }
            
            if (reader[_CONTACT_NAME] != System.DBNull.Value) {
                drsmast.CONTACT_NAME = reader[_CONTACT_NAME].ToString();
            }
            
            if (reader[_PHONE_NUMBER] != System.DBNull.Value) {
                drsmast.PHONE_NUMBER = reader[_PHONE_NUMBER].ToString();
            }
            
            if (reader[_PAYMENT_TERMS] != System.DBNull.Value) {
                drsmast.PAYMENT_TERMS = reader[_PAYMENT_TERMS].ToString();
            }
            
            if (reader[_STREET] != System.DBNull.Value) {
                drsmast.STREET = reader[_STREET].ToString();
            }
            
            if (reader[_SUBURB] != System.DBNull.Value) {
                drsmast.SUBURB = reader[_SUBURB].ToString();
            }
            
            if (reader[_CITY] != System.DBNull.Value) {
                drsmast.CITY = reader[_CITY].ToString();
            }
            
            if (reader[_POSTCODE] != System.DBNull.Value) {
                drsmast.POSTCODE = reader[_POSTCODE].ToString();
            }
			
            return drsmast;
        }

        /// <summary>
        /// Returns its argument unchanged. Every select passes its results through here or through
        /// LoadObjects before returning.
        /// </summary>
        private static DRSMAST LoadObject(DRSMAST drsmast)
        {
            return drsmast;
        }

        /// <summary>
        /// Builds a new list holding the same objects in the same order, passing each one through
        /// LoadObject.
        /// </summary>
        private static List<DRSMAST> LoadObjects(List<DRSMAST> drsmasts)
        {
            List<DRSMAST> loadedDrsmasts = new List<DRSMAST>();

            foreach (DRSMAST drsmast in drsmasts)
            {
                loadedDrsmasts.Add(DRSMASTs.LoadObject(drsmast));
            }

            return loadedDrsmasts;
        }
    }
}
