/*
 * Maps rows of the Customer table to Customer objects, and back, using static methods that build
 * SQL text, bind values as command parameters and run them on a connection obtained from
 * DataConnection. Every read path follows the same steps: open its own connection, run a SELECT,
 * turn each row into a Customer through ToObject while the connection is still open, then pass the
 * result through LoadObjects or LoadObject before returning it. Writes go through Insert, Update,
 * Delete and DeleteAll, and each reports success as whether at least one row was affected. Insert
 * also writes the database-assigned identity back into the object it was given. The private static
 * strings hold the table and column names shared by the SQL text and by the reader lookups, which
 * keeps every statement and the row mapping in step.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// The class keeps no per-call state beyond the name constants. Each call creates, opens and
    /// disposes its own connection, so no method depends on another having been called first, and
    /// each result is independent of earlier calls.
    /// </summary>
    public class Customers : DataAccessObject
    {
        
        /// <summary>
        /// Concatenated into every statement in this class. Changing this one value retargets all
        /// the SELECT, INSERT, UPDATE and DELETE text at once.
        /// </summary>
        private static string _tableName = "Customer";
        /// <summary>
        /// The key column. It is the WHERE target in SelectById, Update and Delete, and the output
        /// parameter name in Insert. It is deliberately absent from the INSERT column list and the
        /// UPDATE SET list, so the database keeps control of it.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// From here on, each constant must match the database column spelling exactly. The same
        /// string builds the SQL and also indexes the reader in ToObject, so a mismatch fails at
        /// run time in both places. A new column needs a constant here plus entries in Insert,
        /// Update and ToObject.
        /// </summary>
        private static string _CustCode = "CustCode";
        private static string _MainName = "MainName";
        private static string _Company = "Company";
        private static string _Surname = "Surname";
        private static string _FirstNames = "FirstNames";
        private static string _Initial = "Initial";
        private static string _Title = "Title";
        private static string _Addr1 = "Addr1";
        private static string _Addr2 = "Addr2";
        private static string _Suburb = "Suburb";
        private static string _PostCode = "PostCode";
        private static string _State = "State";
        private static string _Country = "Country";
        private static string _WorkPhone = "WorkPhone";
        private static string _HomePhone = "HomePhone";
        private static string _Mobile = "Mobile";
        private static string _Fax = "Fax";
        private static string _Email = "Email";
        private static string _International = "International";
        private static string _CustCategory = "CustCategory";
        private static string _CustType = "CustType";
        private static string _MarketType = "MarketType";
        private static string _Account = "Account";
        private static string _Credit = "Credit";
        private static string _AccountOnHold = "AccountOnHold";
        private static string _GLAccount = "GLAccount";
        private static string _Active = "Active";
        private static string _Longtitude = "Longtitude";
        private static string _Latitude = "Latitude";
        private static string _IPAddress = "IPAddress";
        private static string _Notes = "Notes";
        private static string _Comments = "Comments";
        private static string _Skype = "Skype";
        private static string _Twitter = "Twitter";
        private static string _Facebook = "Facebook";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
        private static string _ClientID = "ClientID";
        private static string _AccountCode = "AccountCode";
        private static string _ClientCode = "ClientCode";
        private static string _PriceCode = "PriceCode";
        private static string _WebURL = "WebURL";
        private static string _DefaultTab = "DefaultTab";
        private static string _PaymentMethod = "PaymentMethod";
        private static string _SiteCondition = "SiteCondition";

        #region Select Methods

        /// <summary>
        /// Selects all records from table Customer into a custom object of Customer with a collection
        /// </summary>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectAll()
        {
            // Filled row by row below and then copied through LoadObjects, so the caller receives
            // a new list rather than this one.
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No WHERE clause, so every row of the table is read into memory in one call. On a
                // large table the whole result is materialised before returning.
                string sqlCmd = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // The command is built first and the connection opened only just before execution.
                // The reader needs the connection to stay open for the whole loop that follows.
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                // Rows are converted inside the using block because disposing the connection at
                // the end of the block ends access to the reader. Moving the loop outside would
                // break every read.
                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // An empty table gives an empty list, never null, so callers can iterate without a
            // null check.
            return LoadObjects(customers);
        }

        /// <summary>
        /// Selects one record from Customer, in a custom object of Customer
        /// </summary>
        /// <param name="id">ID of the record to search for</param>
        /// <returns>Returns Customer object</returns>
        public static Customer SelectById(int id)
        {
            // Stays a freshly constructed Customer when no row matches. The ID check after the
            // block relies on that untouched object to detect "not found".
            Customer customer = new Customer();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // With the constants filled in, this reads SELECT * FROM Customer WHERE ID=@ID.
                string sqlCmd = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // The id is bound as a parameter value rather than pasted into the SQL text, so
                // the statement text is the same for every id.
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                // If several rows came back, each one overwrites the previous object, so the last
                // row read is the one returned.
                while (reader.Read())
                {
                    customer = ToObject(reader);
                }
            }

            // An ID above zero is taken to mean a row was found. No match, or a row whose ID is
            // zero or negative, yields null. Callers must check for null before using the result.
            if (customer.ID > 0)
            {
                // A found row is passed through LoadObject just as the list results pass through
                // LoadObjects, so single and list reads return objects prepared the same way.
                return LoadObject(customer);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName">Fieldname to use in search</param>
        /// <param name="value">Value to be used in search</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName, object value)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, so each Constants.CustomerFields
                // member must be spelled exactly like its column. For example, fieldName Surname
                // gives SELECT * FROM Customer WHERE Surname = @value. The comparison in this
                // overload is always equality.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // Only the value travels as a parameter. The column name is fixed by the enum, so
                // the statement text can only vary among the enum's members.
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // Returns an empty list when no row matches, never null.
            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName">Fieldname to use in search</param>
        /// <param name="operatorType">Operator to use in search</param>
        /// <param name="value">Value to be used in search</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName, string operatorType, object value)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The text returned by CheckOperator(operatorType) is placed between the column
                // and the parameter, so operatorType chooses the comparison. For example, with
                // fieldName CustType the clause reads WHERE CustType, then that operator text,
                // then @value.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // The single value is bound to @value, the only placeholder in the text built
                // above.
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // Same return contract as the other list selects: a new list, possibly empty, in the
            // order the reader produced.
            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName1">Fieldname to use in search</param>
        /// <param name="operatorType1">Operator to use in search</param>
        /// <param name="value1">Value to be used in search</param>
        /// <param name="fieldName2">Fieldname to use in search</param>
        /// <param name="operatorType2">Operator to use in search</param>
        /// <param name="value2">Value to be used in search</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName1, string operatorType1, object value1, Constants.CustomerFields fieldName2, string operatorType2, object value2)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Two conditions are joined by a fixed AND, so a row must meet both to be
                // returned. For example, fieldName1 Active and fieldName2 State give WHERE Active
                // <op1> @value1 AND State <op2> @value2, with each operator text coming from
                // CheckOperator.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // Each value is bound to its own numbered parameter, matching @value1 and @value2
                // in the text. The numbers follow clause order, so value1 always belongs with
                // fieldName1.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName1">Fieldname to use in search</param>
        /// <param name="operatorType1">Operator to use in search</param>
        /// <param name="value1">Value to be used in search</param>
        /// <param name="joinOperand">Operator to use to join the fields</param>
        /// <param name="fieldName2">Fieldname to use in search</param>
        /// <param name="operatorType2">Operator to use in search</param>
        /// <param name="value2">Value to be used in search</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.CustomerFields fieldName2, string operatorType2, object value2)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // joinOperand is written into the SQL text as given, between the two conditions,
                // so it must be a SQL logical operator such as AND or OR. For example, joinOperand
                // OR with fields Email and Mobile returns rows matching either condition.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1)
                                + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // value1 and value2 fill @value1 and @value2 in the first and second conditions
                // respectively.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName1">Fieldname to use in search</param>
        /// <param name="operatorType1">Operator to use in search</param>
        /// <param name="value1">Value to be used in search</param>
        /// <param name="joinOperand1">Operator to use to join the first and second fields</param>
        /// <param name="fieldName2">Fieldname to use in search</param>
        /// <param name="operatorType2">Operator to use in search</param>
        /// <param name="value2">Value to be used in search</param>
        /// <param name="joinOperand2">Operator to use to join the second and third fields</param>
        /// <param name="fieldName3">Fieldname to use in search</param>
        /// <param name="operatorType3">Operator to use in search</param>
        /// <param name="value3">Value to be used in search</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.CustomerFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.CustomerFields fieldName3, string operatorType3, object value3)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Three conditions are joined without parentheses, so standard SQL precedence
                // applies: AND binds tighter than OR. With joinOperand1 OR and joinOperand2 AND,
                // the filter means cond1 OR (cond2 AND cond3), not (cond1 OR cond2) AND cond3.
                // Callers needing the other grouping must reorder the conditions.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1)
                                + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // Three values are bound to @value1 through @value3 in clause order, one per
                // condition.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // Returns every row that satisfies the combined filter, copied into a new list by
            // LoadObjects.
            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName">Fieldname to use in search</param>
        /// <param name="value">Value to be used in search</param>
        /// <param name="sortField">Field name to sort the record by</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName, object value, Constants.CustomerFields sortField)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // An equality filter plus ORDER BY on the sortField enum name. No direction is
                // given, which in SQL means ascending. For example, fieldName Country and
                // sortField Surname give ... WHERE Country = @value ORDER BY Surname.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString(); 
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd); 

                // Only the filter value is a parameter. The sort column comes from the enum name,
                // just like the filter column.
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // The order set by the query survives because LoadObjects copies items in sequence.
            return LoadObjects(customers);
        }

        /// <summary>
        /// Select records from Customer, depending on specified criteria, in a collection
        /// of Customer objects.
        /// </summary>
        /// <param name="fieldName">Fieldname to use in search</param>
        /// <param name="operatorType">Operator to use in search</param>
        /// <param name="value">Value to be used in search</param>
        /// <param name="sortField">Field name to sort the record by</param>
        /// <returns>Returns collection of Customer</returns>
        public static List<Customer> SelectBy(Constants.CustomerFields fieldName, string operatorType, object value, Constants.CustomerFields sortField)
        {
            List<Customer> customers = new List<Customer>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Works like the sorted equality overload, except that the comparison comes from
                // CheckOperator(operatorType) instead of a fixed =.
                string sqlCmd = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString(); 
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd); 

                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    customers.Add(ToObject(reader));
                }
            }

            // The result is sorted ascending by sortField, in a new list that is empty when
            // nothing matches.
            return LoadObjects(customers);
        }

        #endregion

        #region Insert, Update, Delete

        /// <summary>
        /// Insert new record in table Customer
        /// </summary>
        /// <param name="customer">Customer object to be inserted</param>
        /// <returns>Returns true if record inserted</returns>
        public static bool Insert(ref Customer customer)
        {
            // Stays 0 if ExecuteNonQuery reports no rows, which makes the method return false.
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list so the database assigns it. The trailing SET
                // @ID = SCOPE_IDENTITY() copies the identity created by this INSERT into the
                // output parameter within the same batch. SCOPE_IDENTITY is a SQL Server function,
                // so this statement targets SQL Server. Each of the 45 listed columns pairs, in
                // the same order, with an @ placeholder of the same name.
                string sqlCmd = @"INSERT INTO " + _tableName + " (" + _CustCode + ", " + _MainName + ", " + _Company + ", " + _Surname + ", " + _FirstNames + ", " + _Initial + ", " + _Title + ", " + _Addr1 + ", " + _Addr2 + ", " + _Suburb + ", " + _PostCode + ", " + _State + ", " + _Country + ", " + _WorkPhone + ", " + _HomePhone + ", " + _Mobile + ", " + _Fax + ", " + _Email + ", " + _International + ", " + _CustCategory + ", " + _CustType + ", " + _MarketType + ", " + _Account + ", " + _Credit + ", " + _AccountOnHold + ", " + _GLAccount + ", " + _Active + ", " + _Longtitude + ", " + _Latitude + ", " + _IPAddress + ", " + _Notes + ", " + _Comments + ", " + _Skype + ", " + _Twitter + ", " + _Facebook + ", " + _UpdateUser + ", " + _Updated + ", " + _ClientID + ", " + _AccountCode + ", " + _ClientCode + ", " + _PriceCode + ", " + _WebURL + ", " + _DefaultTab + ", " + _PaymentMethod + ", " + _SiteCondition + ") VALUES (@CustCode, @MainName, @Company, @Surname, @FirstNames, @Initial, @Title, @Addr1, @Addr2, @Suburb, @PostCode, @State, @Country, @WorkPhone, @HomePhone, @Mobile, @Fax, @Email, @International, @CustCategory, @CustType, @MarketType, @Account, @Credit, @AccountOnHold, @GLAccount, @Active, @Longtitude, @Latitude, @IPAddress, @Notes, @Comments, @Skype, @Twitter, @Facebook, @UpdateUser, @Updated, @ClientID, @AccountCode, @ClientCode, @PriceCode, @WebURL, @DefaultTab, @PaymentMethod, @SiteCondition) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // Each parameter name matches an @ placeholder in the VALUES list. Adding a column
                // means touching three places: the column list, the VALUES list and a call here.
                AddParameter(cmd, "CustCode", customer.CustCode);
                AddParameter(cmd, "MainName", customer.MainName);
                AddParameter(cmd, "Company", customer.Company);
                AddParameter(cmd, "Surname", customer.Surname);
                AddParameter(cmd, "FirstNames", customer.FirstNames);
                AddParameter(cmd, "Initial", customer.Initial);
                AddParameter(cmd, "Title", customer.Title);
                AddParameter(cmd, "Addr1", customer.Addr1);
                AddParameter(cmd, "Addr2", customer.Addr2);
                AddParameter(cmd, "Suburb", customer.Suburb);
                AddParameter(cmd, "PostCode", customer.PostCode);
                AddParameter(cmd, "State", customer.State);
                AddParameter(cmd, "Country", customer.Country);
                AddParameter(cmd, "WorkPhone", customer.WorkPhone);
                AddParameter(cmd, "HomePhone", customer.HomePhone);
                AddParameter(cmd, "Mobile", customer.Mobile);
                AddParameter(cmd, "Fax", customer.Fax);
                AddParameter(cmd, "Email", customer.Email);
                AddParameter(cmd, "International", customer.International);
                AddParameter(cmd, "CustCategory", customer.CustCategory);
                AddParameter(cmd, "CustType", customer.CustType);
                AddParameter(cmd, "MarketType", customer.MarketType);
                AddParameter(cmd, "Account", customer.Account);
                AddParameter(cmd, "Credit", customer.Credit);
                AddParameter(cmd, "AccountOnHold", customer.AccountOnHold);
                AddParameter(cmd, "GLAccount", customer.GLAccount);
                AddParameter(cmd, "Active", customer.Active);
                AddParameter(cmd, "Longtitude", customer.Longtitude);
                AddParameter(cmd, "Latitude", customer.Latitude);
                AddParameter(cmd, "IPAddress", customer.IPAddress);
                AddParameter(cmd, "Notes", customer.Notes);
                AddParameter(cmd, "Comments", customer.Comments);
                AddParameter(cmd, "Skype", customer.Skype);
                AddParameter(cmd, "Twitter", customer.Twitter);
                AddParameter(cmd, "Facebook", customer.Facebook);
                AddParameter(cmd, "UpdateUser", customer.UpdateUser);
                AddParameter(cmd, "Updated", customer.Updated);
                AddParameter(cmd, "ClientID", customer.ClientID);
                AddParameter(cmd, "AccountCode", customer.AccountCode);
                AddParameter(cmd, "ClientCode", customer.ClientCode);
                AddParameter(cmd, "PriceCode", customer.PriceCode);
                AddParameter(cmd, "WebURL", customer.WebURL);
                AddParameter(cmd, "DefaultTab", customer.DefaultTab);
                AddParameter(cmd, "PaymentMethod", customer.PaymentMethod);
                AddParameter(cmd, "SiteCondition", customer.SiteCondition);
                // ID is declared as an Int32 output parameter with no input value, so the database
                // fills it when the batch runs.
                AddParameter(cmd, _ID, null, DbType.Int32, ParameterDirection.Output);
                // The parameter is fetched by the name "ID" before execution so its value can be
                // read afterwards. This lookup works only because _ID, used to create the
                // parameter just above, holds that same name.
                IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
                
                connection.Open();
                // For this batch, the count reflects the inserted row. The SET that follows
                // changes no table rows and so adds nothing to it.
                rowsAffected = cmd.ExecuteNonQuery();
                
                // The new identity is written back into the passed object, so after a successful
                // call customer.ID holds the database key. That key can then be used with
                // SelectById, Update or Delete. The cast expects the parameter to hold an int.
                customer.ID = (int)parameter.Value;
            }

            // True when the insert affected at least one row.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Update record in table Customer
        /// </summary>
        /// <param name="customer">Customer object to be updated</param>
        /// <returns>Returns true if record updated</returns>
        public static bool Update(Customer customer)
        {
            // Stays 0 when no row matches, giving a false result.
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, so any property left
                // unset on the object replaces whatever the row held. The row to change is chosen
                // by ID alone. A caller wanting a partial update must first load the full object,
                // for example through SelectById, then change it.
                string sqlCmd = @"UPDATE " + _tableName + " SET " + _CustCode + "=@CustCode, " + _MainName + "=@MainName, " + _Company + "=@Company, " + _Surname + "=@Surname, " + _FirstNames + "=@FirstNames, " + _Initial + "=@Initial, " + _Title + "=@Title, " + _Addr1 + "=@Addr1, " + _Addr2 + "=@Addr2, " + _Suburb + "=@Suburb, " + _PostCode + "=@PostCode, " + _State + "=@State, " + _Country + "=@Country, " + _WorkPhone + "=@WorkPhone, " + _HomePhone + "=@HomePhone, " + _Mobile + "=@Mobile, " + _Fax + "=@Fax, " + _Email + "=@Email, " + _International + "=@International, " + _CustCategory + "=@CustCategory, " + _CustType + "=@CustType, " + _MarketType + "=@MarketType, " + _Account + "=@Account, " + _Credit + "=@Credit, " + _AccountOnHold + "=@AccountOnHold, " + _GLAccount + "=@GLAccount, " + _Active + "=@Active, " + _Longtitude + "=@Longtitude, " + _Latitude + "=@Latitude, " + _IPAddress + "=@IPAddress, " + _Notes + "=@Notes, " + _Comments + "=@Comments, " + _Skype + "=@Skype, " + _Twitter + "=@Twitter, " + _Facebook + "=@Facebook, " + _UpdateUser + "=@UpdateUser, " + _Updated + "=@Updated, " + _ClientID + "=@ClientID, " + _AccountCode + "=@AccountCode, " + _ClientCode + "=@ClientCode, " + _PriceCode + "=@PriceCode, " + _WebURL + "=@WebURL, " + _DefaultTab + "=@DefaultTab, " + _PaymentMethod + "=@PaymentMethod, " + _SiteCondition + "=@SiteCondition WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // ID selects the row. An ID with no matching row, such as one from an object never
                // inserted, updates nothing and the method returns false.
                AddParameter(cmd, "ID", customer.ID);
                AddParameter(cmd, "CustCode", customer.CustCode);
                AddParameter(cmd, "MainName", customer.MainName);
                AddParameter(cmd, "Company", customer.Company);
                AddParameter(cmd, "Surname", customer.Surname);
                AddParameter(cmd, "FirstNames", customer.FirstNames);
                AddParameter(cmd, "Initial", customer.Initial);
                AddParameter(cmd, "Title", customer.Title);
                AddParameter(cmd, "Addr1", customer.Addr1);
                AddParameter(cmd, "Addr2", customer.Addr2);
                AddParameter(cmd, "Suburb", customer.Suburb);
                AddParameter(cmd, "PostCode", customer.PostCode);
                AddParameter(cmd, "State", customer.State);
                AddParameter(cmd, "Country", customer.Country);
                AddParameter(cmd, "WorkPhone", customer.WorkPhone);
                AddParameter(cmd, "HomePhone", customer.HomePhone);
                AddParameter(cmd, "Mobile", customer.Mobile);
                AddParameter(cmd, "Fax", customer.Fax);
                AddParameter(cmd, "Email", customer.Email);
                AddParameter(cmd, "International", customer.International);
                AddParameter(cmd, "CustCategory", customer.CustCategory);
                AddParameter(cmd, "CustType", customer.CustType);
                AddParameter(cmd, "MarketType", customer.MarketType);
                AddParameter(cmd, "Account", customer.Account);
                AddParameter(cmd, "Credit", customer.Credit);
                AddParameter(cmd, "AccountOnHold", customer.AccountOnHold);
                AddParameter(cmd, "GLAccount", customer.GLAccount);
                AddParameter(cmd, "Active", customer.Active);
                AddParameter(cmd, "Longtitude", customer.Longtitude);
                AddParameter(cmd, "Latitude", customer.Latitude);
                AddParameter(cmd, "IPAddress", customer.IPAddress);
                AddParameter(cmd, "Notes", customer.Notes);
                AddParameter(cmd, "Comments", customer.Comments);
                AddParameter(cmd, "Skype", customer.Skype);
                AddParameter(cmd, "Twitter", customer.Twitter);
                AddParameter(cmd, "Facebook", customer.Facebook);
                AddParameter(cmd, "UpdateUser", customer.UpdateUser);
                AddParameter(cmd, "Updated", customer.Updated);
                AddParameter(cmd, "ClientID", customer.ClientID);
                AddParameter(cmd, "AccountCode", customer.AccountCode);
                AddParameter(cmd, "ClientCode", customer.ClientCode);
                AddParameter(cmd, "PriceCode", customer.PriceCode);
                AddParameter(cmd, "WebURL", customer.WebURL);
                AddParameter(cmd, "DefaultTab", customer.DefaultTab);
                AddParameter(cmd, "PaymentMethod", customer.PaymentMethod);
                AddParameter(cmd, "SiteCondition", customer.SiteCondition);
                
                connection.Open();
                // Counts the rows matched by the ID, normally 0 or 1.
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False signals that no row had this ID, not that the values were unchanged.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Delete record in table Customer
        /// </summary>
        /// <param name="customer">Customer object to be deleted</param>
        /// <returns>Returns true if record deleted</returns>
        public static bool Delete(Customer customer)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the key is used. For an object with ID 5, this runs DELETE FROM Customer
                // WHERE ID=@ID with @ID bound to 5, whatever the object's other fields hold.
                string sqlCmd = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);

                // The ID comes straight from the object, so an object loaded through a select or
                // filled by Insert carries the right key.
                AddParameter(cmd, "ID", customer.ID);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False when no row had that ID, for example for an object never inserted or already
            // deleted.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Delete all records in table Customer
        /// </summary>
        /// <returns>Returns true if records are deleted</returns>
        public static bool DeleteAll()
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No WHERE clause, so every row in the table is removed in a single statement.
                string sqlCmd = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlCmd);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False when the table was already empty, even though the statement ran without error.
            // True means at least one row was removed.
            return rowsAffected > 0;
        }

        #endregion

        #region Helper Methods

        /// <summary>
        /// Converts an IDataReader object to Customer object
        /// </summary>
        /// <param name="reader">IDataReader containing records of Customer</param>
        /// <returns>Customer object</returns>
        private static Customer ToObject(IDataReader reader)
        {
            // Columns holding NULL are skipped below, so the matching properties keep whatever
            // value a new Customer starts with.
            Customer customer = new Customer();

            // ID is read without a DBNull check, so every row must have one. DBNull's ToString
            // gives an empty string, and int.Parse of an empty string throws FormatException.
            customer.ID = int.Parse(reader[_ID].ToString());
            // Each column is compared against DBNull.Value before conversion. Text columns are
            // then copied through ToString unchanged.
            if (reader[_CustCode] != System.DBNull.Value)
                customer.CustCode = reader[_CustCode].ToString();
            if (reader[_MainName] != System.DBNull.Value)
                customer.MainName = reader[_MainName].ToString();
            if (reader[_Company] != System.DBNull.Value)
                customer.Company = reader[_Company].ToString();
            if (reader[_Surname] != System.DBNull.Value)
                customer.Surname = reader[_Surname].ToString();
            if (reader[_FirstNames] != System.DBNull.Value)
                customer.FirstNames = reader[_FirstNames].ToString();
            if (reader[_Initial] != System.DBNull.Value)
                customer.Initial = reader[_Initial].ToString();
            if (reader[_Title] != System.DBNull.Value)
                customer.Title = reader[_Title].ToString();
            if (reader[_Addr1] != System.DBNull.Value)
                customer.Addr1 = reader[_Addr1].ToString();
            if (reader[_Addr2] != System.DBNull.Value)
                customer.Addr2 = reader[_Addr2].ToString();
            if (reader[_Suburb] != System.DBNull.Value)
                customer.Suburb = reader[_Suburb].ToString();
            if (reader[_PostCode] != System.DBNull.Value)
                customer.PostCode = reader[_PostCode].ToString();
            if (reader[_State] != System.DBNull.Value)
                customer.State = reader[_State].ToString();
            if (reader[_Country] != System.DBNull.Value)
                customer.Country = reader[_Country].ToString();
            if (reader[_WorkPhone] != System.DBNull.Value)
                customer.WorkPhone = reader[_WorkPhone].ToString();
            if (reader[_HomePhone] != System.DBNull.Value)
                customer.HomePhone = reader[_HomePhone].ToString();
            if (reader[_Mobile] != System.DBNull.Value)
                customer.Mobile = reader[_Mobile].ToString();
            if (reader[_Fax] != System.DBNull.Value)
                customer.Fax = reader[_Fax].ToString();
            if (reader[_Email] != System.DBNull.Value)
                customer.Email = reader[_Email].ToString();
            if (reader[_International] != System.DBNull.Value)
                customer.International = reader[_International].ToString();
            // Numeric columns go through ToString and then int.Parse, so the stored value must
            // format as a whole number. For example, 3 becomes "3" and parses, while a value
            // formatting as "3.5" would throw FormatException.
            if (reader[_CustCategory] != System.DBNull.Value)
                customer.CustCategory = int.Parse(reader[_CustCategory].ToString());
            if (reader[_CustType] != System.DBNull.Value)
                customer.CustType = int.Parse(reader[_CustType].ToString());
            if (reader[_MarketType] != System.DBNull.Value)
                customer.MarketType = int.Parse(reader[_MarketType].ToString());
            // bool.Parse accepts only "True" or "False" in any letter case, which is what a .NET
            // boolean gives through ToString. A column whose value formats as 1 or 0 would throw
            // FormatException here.
            if (reader[_Account] != System.DBNull.Value)
                customer.Account = bool.Parse(reader[_Account].ToString());
            if (reader[_Credit] != System.DBNull.Value)
                customer.Credit = bool.Parse(reader[_Credit].ToString());
            if (reader[_AccountOnHold] != System.DBNull.Value)
                customer.AccountOnHold = bool.Parse(reader[_AccountOnHold].ToString());
            if (reader[_GLAccount] != System.DBNull.Value)
                customer.GLAccount = int.Parse(reader[_GLAccount].ToString());
            if (reader[_Active] != System.DBNull.Value)
                customer.Active = bool.Parse(reader[_Active].ToString());
            // Longtitude and Latitude are kept as text, exactly as the reader formats them, and
            // are not parsed into numbers.
            if (reader[_Longtitude] != System.DBNull.Value)
                customer.Longtitude = reader[_Longtitude].ToString();
            if (reader[_Latitude] != System.DBNull.Value)
                customer.Latitude = reader[_Latitude].ToString();
            if (reader[_IPAddress] != System.DBNull.Value)
                customer.IPAddress = reader[_IPAddress].ToString();
            if (reader[_Notes] != System.DBNull.Value)
                customer.Notes = reader[_Notes].ToString();
            if (reader[_Comments] != System.DBNull.Value)
                customer.Comments = reader[_Comments].ToString();
            if (reader[_Skype] != System.DBNull.Value)
                customer.Skype = reader[_Skype].ToString();
            if (reader[_Twitter] != System.DBNull.Value)
                customer.Twitter = reader[_Twitter].ToString();
            if (reader[_Facebook] != System.DBNull.Value)
                customer.Facebook = reader[_Facebook].ToString();
            if (reader[_UpdateUser] != System.DBNull.Value)
                customer.UpdateUser = int.Parse(reader[_UpdateUser].ToString());
            // The date round-trips through ToString and DateTime.Parse, both of which use the
            // current culture, so the text produced is also the text parsed back.
            if (reader[_Updated] != System.DBNull.Value)
                customer.Updated = DateTime.Parse(reader[_Updated].ToString());
            if (reader[_ClientID] != System.DBNull.Value)
                customer.ClientID = int.Parse(reader[_ClientID].ToString());
            if (reader[_AccountCode] != System.DBNull.Value)
                customer.AccountCode = reader[_AccountCode].ToString();
            if (reader[_ClientCode] != System.DBNull.Value)
                customer.ClientCode = reader[_ClientCode].ToString();
            if (reader[_PriceCode] != System.DBNull.Value)
                customer.PriceCode = int.Parse(reader[_PriceCode].ToString());
            if (reader[_WebURL] != System.DBNull.Value)
                customer.WebURL = reader[_WebURL].ToString();
            if (reader[_DefaultTab] != System.DBNull.Value)
                customer.DefaultTab = reader[_DefaultTab].ToString();
            if (reader[_PaymentMethod] != System.DBNull.Value)
                customer.PaymentMethod = int.Parse(reader[_PaymentMethod].ToString());
            if (reader[_SiteCondition] != System.DBNull.Value)
                customer.SiteCondition = int.Parse(reader[_SiteCondition].ToString());
            
            // Every property has now been filled from the row or left at its default where the
            // column held NULL.
            return customer;
        }

        /// <summary>
        /// Loads a Customer object
        /// </summary>
        /// <param name="customer">Customer object to be loaded</param>
        /// <returns>Loaded Customer object</returns>
        private static Customer LoadObject(Customer customer)
        {
            // Returns the same instance unchanged. SelectById and LoadObjects send every result
            // through here.
            return customer;
        }

        /// <summary>
        /// Loads a collection of Customer objects
        /// </summary>
        /// <param name="customers">Collection of Customer objects to be loaded</param>
        /// <returns>Loaded Customer collection</returns>
        private static List<Customer> LoadObjects(List<Customer> customers)
        {
            // A new list is built, so the list returned by the select methods is never the one
            // filled from the reader, although the Customer instances inside it are the same
            // objects.
            List<Customer> mCustomers = new List<Customer>();
            // Items are copied in sequence, so any ORDER BY from the query is kept in the returned
            // list.
            foreach (var customer in customers)
            {
                mCustomers.Add(LoadObject(customer));
            }
            // Has the same count as the input, and is empty when the input is empty.
            return mCustomers;
        }

        #endregion
    }
}
