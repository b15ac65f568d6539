using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Provides data access methods for Customer_Prefs entities
    /// </summary>
    public class Customer_Prefs : DataAccessObject
    {
        private static string _tableName = "Customer_Prefs";

        /// <summary>
        /// These strings are used both as column names in the SQL text and as keys when reading
        /// rows in ToObject. Renaming one changes both at once, so each must still match the real
        /// column name.
        /// </summary>
        private static string _ID = "ID";
        private static string _TradingAs = "TradingAs";
        private static string _LastCustomerID = "LastCustomerID";
        private static string _Prefix = "Prefix";
        private static string _LastContactDate = "LastContactDate";
        private static string _DaysNoContact = "DaysNoContact";
        private static string _SingleCustomer = "SingleCustomer";
        private static string _CRUDForm = "CRUDForm";
        private static string _DefaultTab = "DefaultTab";
        private static string _EnforceQA = "EnforceQA";
        private static string _NotificationEmails = "NotificationEmails";
        private static string _AutoEdit = "AutoEdit";
        private static string _AutoConfirm = "AutoConfirm";
        private static string _AutoEmail = "AutoEmail";
        private static string _AutoClose = "AutoClose";
        private static string _EncryptCCDetails = "EncryptCCDetails";
        private static string _EncryptionKey = "EncryptionKey";
        /// <summary>
        /// Selects all records
        /// </summary>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs> SelectAll()
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss = new List<BusinessEntities.Customer_Prefs>();

            // Each method opens its own connection inside a using block, so the connection is
            // disposed even if the query throws.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "SELECT " +
                            "* " +
                         "FROM " + _tableName;
                // The command is bound to this connection and must run before the using block
                // ends.
                IDbCommand command = DataConnection.Command(connection, commandText);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop through the records in the dataReader
                while (reader.Read())
                {
                    // create a new customer_prefs entity
                    // add it to the collection
                    customer_prefss.Add(ToObject(reader));
                }
            }
            // return all the records in the collection
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by id.
        /// </summary>
        /// <param name="id">The id.</param>
        /// <returns></returns>
        public static BusinessEntities.Customer_Prefs SelectById(int id)
        {
            // create a new, empty customer_prefs entity
            BusinessEntities.Customer_Prefs customer_prefs = new BusinessEntities.Customer_Prefs();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "SELECT " +
                            "* " +
                         "FROM " + _tableName +
                         " WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "ID", id);

                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefs = ToObject(reader);
                }
            }
            
            // check for a valid Id value
            if (customer_prefs.ID > 0)
            {
                // load any foreign objects
                return LoadObject(customer_prefs);
            }

            // Callers must handle null for an ID that matches no record.
            return null;
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName">Name of the field.</param>
        /// <param name="value">The value.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs> SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName, object value)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss = new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum member's name via ToString. Each
                // Customer_PrefsFields member must be spelled exactly like its column or the query
                // fails at run time.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName.ToString() + " = @value";
                // The same parameterised pattern follows, with one value bound to @value.
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value", value);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName">Name of the field.</param>
        /// <param name="operatorType">Type of the operator.</param>
        /// <param name="value">The value.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                      SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName, string operatorType, object value)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss = new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator text is placed into the SQL verbatim between the column and the
                // parameter, for example "=", ">=" or "LIKE". Only the value is sent as a
                // parameter; the column and operator are part of the command text.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName.ToString() + " " +
                             CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value", value);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName1">The field name1.</param>
        /// <param name="operatorType1">Type of the operator1.</param>
        /// <param name="value1">The value1.</param>
        /// <param name="fieldName2">The field name2.</param>
        /// <param name="operatorType2">Type of the operator2.</param>
        /// <param name="value2">The value2.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                     SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1,
                         object value1, BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2,
                         object value2)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions are always combined with AND. The overload that takes
                // joinOperand allows OR or other connectors.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName1.ToString() + " " +
                              CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " +
                              CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value1", value1);
                // Each placeholder in the WHERE text needs its own parameter.
                AddParameter(command, "@value2", value2);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName1">The field name1.</param>
        /// <param name="operatorType1">Type of the operator1.</param>
        /// <param name="value1">The value1.</param>
        /// <param name="joinOperand">The join operand.</param>
        /// <param name="fieldName2">The field name2.</param>
        /// <param name="operatorType2">Type of the operator2.</param>
        /// <param name="value2">The value2.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                     SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1,
                         object value1, string joinOperand,
                         BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2,
                         object value2)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // joinOperand is inserted verbatim between the two conditions, for example "AND"
                // or "OR".
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName1.ToString() + " " +
                              CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " +
                              CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName1">The field name1.</param>
        /// <param name="operatorType1">Type of the operator1.</param>
        /// <param name="value1">The value1.</param>
        /// <param name="joinOperand1">The join operand1.</param>
        /// <param name="fieldName2">The field name2.</param>
        /// <param name="operatorType2">Type of the operator2.</param>
        /// <param name="value2">The value2.</param>
        /// <param name="joinOperand2">The join operand2.</param>
        /// <param name="fieldName3">The field name3.</param>
        /// <param name="operatorType3">Type of the operator3.</param>
        /// <param name="value3">The value3.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                     SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1,
                         object value1, string joinOperand1,
                         BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2,
                         object value2, string joinOperand2,
                         BusinessEntities.Constants.Customer_PrefsFields fieldName3, string operatorType3,
                         object value3)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No parentheses are added around the conditions. SQL gives AND higher precedence
                // than OR, so "a OR b AND c" is evaluated as "a OR (b AND c)". Callers mixing the
                // two connectors get that grouping.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName1.ToString() + " " +
                              CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " +
                              CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " +
                              CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value1", value1);
                // Three values bind to @value1, @value2 and @value3 in the condition order built
                // above.
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName">Name of the field.</param>
        /// <param name="value">The value.</param>
        /// <param name="sortField">The sort field.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                     SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName, object value,
                     BusinessEntities.Constants.Customer_PrefsFields sortField)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column is also taken from the enum name. Ordering is ascending, which
                // is SQL's default when no direction is given.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName.ToString() +
                             " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value", value);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Selects by.
        /// </summary>
        /// <param name="fieldName">Name of the field.</param>
        /// <param name="operatorType">Type of the operator.</param>
        /// <param name="value">The value.</param>
        /// <param name="sortField">The sort field.</param>
        /// <returns></returns>
        public static List<BusinessEntities.Customer_Prefs>
                    SelectBy(BusinessEntities.Constants.Customer_PrefsFields fieldName, string operatorType,
                    object value, BusinessEntities.Constants.Customer_PrefsFields sortField)
        {
            // create the collection of customer_prefs entities
            List<BusinessEntities.Customer_Prefs> customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The same as the overload above, but the comparison operator is supplied by the
                // caller and inserted verbatim.
                string commandText = "SELECT " +
                                "* " +
                             "FROM " + _tableName +
                             " WHERE " + fieldName.ToString() + " " +
                             CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command, "@value", value);

                // open the database connection
                connection.Open();

                // execute the query
                IDataReader reader = command.ExecuteReader();

                // loop though the dataReader
                while (reader.Read())
                {
                    // convert the data record into a business entity
                    customer_prefss.Add(ToObject(reader));
                }
            }

            // load any foreign objects
            return LoadObjects(customer_prefss);
        }
        /// <summary>
        /// Inserts the specified customer_prefs.
        /// </summary>
        /// <param name="customer_prefs">The customer_prefs.</param>
        /// <returns></returns>
        public static bool Insert(ref BusinessEntities.Customer_Prefs customer_prefs)
        {
            int numRecords = 0;
            // create the database object references
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY returns the identity generated in this batch only, so IDs
                // inserted by triggers or other sessions are not picked up. The SET runs after the
                // INSERT in the same command, which fills the output parameter declared below.
                string commandText = "INSERT INTO " + _tableName + " (" +
                                _TradingAs + ", " + _LastCustomerID + ", " + _Prefix + ", " + _LastContactDate + ", " + _DaysNoContact + ", " + _SingleCustomer + ", " + _CRUDForm + ", " + _DefaultTab + ", " + _EnforceQA + ", " + _NotificationEmails + ", " + _AutoEdit + ", " + _AutoConfirm + ", " + _AutoEmail + ", " + _AutoClose + ", " + _EncryptCCDetails + ", " + _EncryptionKey +
                            ") VALUES (@TradingAs, @LastCustomerID, @Prefix, @LastContactDate, @DaysNoContact, @SingleCustomer, @CRUDForm, @DefaultTab, @EnforceQA, @NotificationEmails, @AutoEdit, @AutoConfirm, @AutoEmail, @AutoClose, @EncryptCCDetails, @EncryptionKey) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add any parameters
                AddParameter(command,"TradingAs", customer_prefs.TradingAs);
                // The parameters are added under the same names the SQL text uses. Every
                // placeholder in the INSERT must have a matching parameter.
                AddParameter(command,"LastCustomerID", customer_prefs.LastCustomerID);
                AddParameter(command,"Prefix", customer_prefs.Prefix);
                
                AddParameter(command,"LastContactDate", customer_prefs.LastContactDate);
                AddParameter(command,"DaysNoContact", customer_prefs.DaysNoContact);
                AddParameter(command,"SingleCustomer", customer_prefs.SingleCustomer);
                AddParameter(command,"CRUDForm", customer_prefs.CRUDForm);
                AddParameter(command,"DefaultTab", customer_prefs.DefaultTab);
                AddParameter(command,"EnforceQA", customer_prefs.EnforceQA);
                AddParameter(command,"NotificationEmails", customer_prefs.NotificationEmails);
                AddParameter(command,"AutoEdit", customer_prefs.AutoEdit);
                AddParameter(command,"AutoConfirm", customer_prefs.AutoConfirm);
                AddParameter(command,"AutoEmail", customer_prefs.AutoEmail);
                AddParameter(command,"AutoClose", customer_prefs.AutoClose);
                AddParameter(command,"EncryptCCDetails", customer_prefs.EncryptCCDetails);
                AddParameter(command,"EncryptionKey", customer_prefs.EncryptionKey);
                // The output parameter is declared Int32 with no input value; the database fills
                // it when the command runs. The cast when reading it back relies on this being an
                // int.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outID = (IDataParameter)command.Parameters["ID"];

                // open the connection
                connection.Open();

                // execute the query
                numRecords = command.ExecuteNonQuery();
                // The new ID is written through the ref argument, so the caller's entity carries
                // its database ID once Insert returns. The read must happen before the using block
                // closes the connection.
                customer_prefs.ID = (int)outID.Value;
            }

            // True when the INSERT reported at least one affected row.
            return (numRecords > 0);
        }
        /// <summary>
        /// Updates the specified customer_prefs.
        /// </summary>
        /// <param name="customer_prefs">The customer_prefs.</param>
        /// <returns></returns>
        public static bool Update(BusinessEntities.Customer_Prefs customer_prefs)
        {
            // create the number of rows affected variable
            int numRecords = 0;

            // create the database object references
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten, so the entity must hold the full current
                // record. Properties left at their defaults replace what is stored.
                string commandText = "UPDATE " + _tableName +
                                    " SET " + _TradingAs + "=@TradingAs, " + _LastCustomerID + "=@LastCustomerID, " + _Prefix + "=@Prefix, " + _LastContactDate + "=@LastContactDate, " + _DaysNoContact + "=@DaysNoContact, " + _SingleCustomer + "=@SingleCustomer, " + _CRUDForm + "=@CRUDForm, " + _DefaultTab + "=@DefaultTab, " + _EnforceQA + "=@EnforceQA, " + _NotificationEmails + "=@NotificationEmails, " + _AutoEdit + "=@AutoEdit, " + _AutoConfirm + "=@AutoConfirm, " + _AutoEmail + "=@AutoEmail, " + _AutoClose + "=@AutoClose, " + _EncryptCCDetails + "=@EncryptCCDetails, " + _EncryptionKey + "=@EncryptionKey WHERE " + _ID + "=@ID";
                // The WHERE clause matches only on ID. An entity that was never inserted, or whose
                // row was deleted, updates nothing, and the method returns false.
                IDbCommand command = DataConnection.Command(connection, commandText);
                // add any parameters
                AddParameter(command, "ID", customer_prefs.ID);
                AddParameter(command,"TradingAs", customer_prefs.TradingAs);
                AddParameter(command,"LastCustomerID", customer_prefs.LastCustomerID);
                AddParameter(command,"Prefix", customer_prefs.Prefix);
                
                AddParameter(command,"LastContactDate", customer_prefs.LastContactDate);
                AddParameter(command,"DaysNoContact", customer_prefs.DaysNoContact);
                AddParameter(command,"SingleCustomer", customer_prefs.SingleCustomer);
                AddParameter(command,"CRUDForm", customer_prefs.CRUDForm);
                AddParameter(command,"DefaultTab", customer_prefs.DefaultTab);
                AddParameter(command,"EnforceQA", customer_prefs.EnforceQA);
                AddParameter(command,"NotificationEmails", customer_prefs.NotificationEmails);
                AddParameter(command,"AutoEdit", customer_prefs.AutoEdit);
                AddParameter(command,"AutoConfirm", customer_prefs.AutoConfirm);
                AddParameter(command,"AutoEmail", customer_prefs.AutoEmail);
                AddParameter(command,"AutoClose", customer_prefs.AutoClose);
                AddParameter(command,"EncryptCCDetails", customer_prefs.EncryptCCDetails);
                AddParameter(command,"EncryptionKey", customer_prefs.EncryptionKey);

                // open the connection
                connection.Open();

                // execute the query
                numRecords = command.ExecuteNonQuery();
            }

            // return true if any rows were affected
            return (numRecords > 0);
        }
        /// <summary>
        /// Deletes the specified Customer_Prefs.
        /// </summary>
        /// <param name="customer_prefs">The Customer_Prefs.</param>
        /// <returns></returns>
        public static bool Delete(BusinessEntities.Customer_Prefs customer_prefs)
        {
            // create the number of rows affected variable
            int numRecords = 0;

            // create the database object references
            using (IDbConnection connection = DataConnection.Connection())
            {
                // create the database command text
                string commandText = "DELETE FROM " + _tableName +
                             " WHERE " + _ID + "=@ID";
                // Only the entity's ID is used; its other fields do not affect which row is
                // removed.
                IDbCommand command = DataConnection.Command(connection, commandText);

                // add the parameters
                AddParameter(command, "ID", customer_prefs.ID);

                // open the connection
                connection.Open();

                // execute the query
                numRecords = command.ExecuteNonQuery();
            }

            // return true if any records were affected
            return (numRecords > 0);
        }
        /// <summary>
        /// Deletes all records
        /// </summary>
        /// <returns></returns>
        public static bool DeleteAll()
        {
            // create the number of rows affected variable
            int numRecords = 0;

            // create the database object references
            using (IDbConnection connection = DataConnection.Connection())
            {
                // create the database command text
                string commandText = "DELETE FROM " + _tableName;
                // There is no WHERE clause, so every preferences row is removed. The result is
                // false both on failure to affect rows and when the table was already empty.
                IDbCommand command = DataConnection.Command(connection, commandText);

                // open the connection
                connection.Open();

                // execute the query
                numRecords = command.ExecuteNonQuery();
            }

            // return true if any records were affected
            return (numRecords > 0);
        }
        /// <summary>
        /// Creates from dataReader.
        /// </summary>
        /// <param name="reader">The dataReader.</param>
        /// <returns></returns>
        private static BusinessEntities.Customer_Prefs
            ToObject(IDataReader reader)
        {
            // Columns are looked up by name, not position. Every SELECT feeding this method must
            // return all the columns named in the field constants, or the indexer throws.
            BusinessEntities.Customer_Prefs customer_prefs = new BusinessEntities.Customer_Prefs();
            // The ID column is read without a DBNull check, so every row must carry an ID. The
            // value goes through its text form and int.Parse, so it must be a whole number within
            // Int32 range or parsing throws.
            customer_prefs.ID = (int.Parse(reader[_ID].ToString()));
            // Each optional column is copied only when it is not DBNull. A NULL in the database
            // leaves the entity's own default in place rather than an empty or zero value.
            if (reader[_TradingAs] != System.DBNull.Value)
                customer_prefs.TradingAs = (reader[_TradingAs].ToString());
            if (reader[_LastCustomerID] != System.DBNull.Value)
                customer_prefs.LastCustomerID = (reader[_LastCustomerID].ToString());
            if (reader[_Prefix] != System.DBNull.Value)
                customer_prefs.Prefix = (reader[_Prefix].ToString());
            if (reader[_LastContactDate] != System.DBNull.Value)
                customer_prefs.LastContactDate = (Convert.ToDateTime(reader[_LastContactDate].ToString()));
            if (reader[_DaysNoContact] != System.DBNull.Value)
                customer_prefs.DaysNoContact = (int.Parse(reader[_DaysNoContact].ToString()));
            if (reader[_SingleCustomer] != System.DBNull.Value)
                customer_prefs.SingleCustomer = (bool.Parse(reader[_SingleCustomer].ToString()));
            if (reader[_CRUDForm] != System.DBNull.Value)
                customer_prefs.CRUDForm = (int.Parse(reader[_CRUDForm].ToString()));
            if (reader[_DefaultTab] != System.DBNull.Value)
                customer_prefs.DefaultTab = (reader[_DefaultTab].ToString());
            if (reader[_EnforceQA] != System.DBNull.Value)
                customer_prefs.EnforceQA = (bool.Parse(reader[_EnforceQA].ToString()));
            if (reader[_NotificationEmails] != System.DBNull.Value)
                customer_prefs.NotificationEmails = (reader[_NotificationEmails].ToString());
            if (reader[_AutoEdit] != System.DBNull.Value)
                customer_prefs.AutoEdit = (bool.Parse(reader[_AutoEdit].ToString()));
            if (reader[_AutoConfirm] != System.DBNull.Value)
                customer_prefs.AutoConfirm = (bool.Parse(reader[_AutoConfirm].ToString()));
            if (reader[_AutoEmail] != System.DBNull.Value)
                customer_prefs.AutoEmail = (bool.Parse(reader[_AutoEmail].ToString()));
            if (reader[_AutoClose] != System.DBNull.Value)
                customer_prefs.AutoClose = (bool.Parse(reader[_AutoClose].ToString()));
            if (reader[_EncryptCCDetails] != System.DBNull.Value)
                customer_prefs.EncryptCCDetails = (bool.Parse(reader[_EncryptCCDetails].ToString()));
            if (reader[_EncryptionKey] != System.DBNull.Value)
                customer_prefs.EncryptionKey = (reader[_EncryptionKey].ToString());

            return customer_prefs;
        }
        /// <summary>
        /// Creates the customer_prefs with any foreign key objects.
        /// </summary>
        /// <param name="customer_prefs">The customer_prefs.</param>
        /// <returns></returns>
        private static BusinessEntities.Customer_Prefs
                   LoadObject(BusinessEntities.Customer_Prefs customer_prefs)
        {
            // get the any foreign objects here and 
            // assign to the customer_prefs entity
            // No foreign objects are loaded here, so the result is always the very object passed
            // in.
            return customer_prefs;
        }
        /// <summary>
        /// Loads a collection of Customer_Prefs entities with any foreign key objects.
        /// </summary>
        /// <param name="customer_prefss">The Customer_Prefs.</param>
        /// <returns></returns>
        private static List<BusinessEntities.Customer_Prefs>
                 LoadObjects(List<BusinessEntities.Customer_Prefs> customer_prefss)
        {
            // create the collection to temporarily hold the objects
            List<BusinessEntities.Customer_Prefs> _customer_prefss =
                new List<BusinessEntities.Customer_Prefs>();

            // A new list is built rather than the input being modified. Each element is the same
            // instance LoadObject received, since LoadObject returns its argument unchanged.
            foreach (BusinessEntities.Customer_Prefs customer_prefs in customer_prefss)
            {
                _customer_prefss.Add(LoadObject(customer_prefs));
            }

            return _customer_prefss;
        }
    }
}
