/*
 * Reads and writes rows of the Quote_Prefs table as Quote_Pref entities through the ADO.NET
 * interfaces handed out by DataConnection. Each public method opens its own connection in a using
 * block, builds SQL from the static column-name fields and the enum names of
 * Constants.Quote_PrefFields, binds values with AddParameter and executes the command. Every read
 * turns each row into an entity with ToObject and then passes the results through LoadObject or
 * LoadObjects, which give back the same entities. Insert writes the generated key back into the
 * caller's object; Update and Delete find their row by ID. Calls share no state beyond the
 * constant column names.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static data access class for the Quote_Prefs table; AddParameter and CheckOperator are not
    /// declared here and are called unqualified, so they come from DataAccessObject or one of its
    /// ancestors.
    /// </summary>
    public class Quote_Prefs : DataAccessObject
    {
        // Table fields
        static string _tableName = "Quote_Prefs";
        /// <summary>
        /// These column names are used both in the SQL text and as the keys ToObject reads from the
        /// reader, so a change here changes both sides; the parameter names in Insert and Update
        /// are separate string literals and do not follow these fields.
        /// </summary>
        static string _ID = "ID";
        static string _Organisation = "Organisation";
        static string _LastQuoteNum = "LastQuoteNum";
        static string _LastQuoteDate = "LastQuoteDate";
        static string _QuotePrefix = "QuotePrefix";
        static string _AutoQuoteNum = "AutoQuoteNum";
        static string _AutoQuoteEmail = "AutoQuoteEmail";
        static string _QuoteEveryChange = "QuoteEveryChange";
        static string _QuoteCustNotif = "QuoteCustNotif";
        static string _QuoteSuperNotif = "QuoteSuperNotif";
        static string _QuoteNotificationEmails = "QuoteNotificationEmails";
        static string _QuoteForm = "QuoteForm";
		static string _DefaultAdminPercentage = "DefaultAdminPercentage";
		static string _DefaultMarginPercentage = "DefaultMarginPercentage";
		static string _MarginOnCOGSOnly = "MarginOnCOGSOnly";
        
        /// <summary>
        /// Returns one entity per row in the table with no filter or order; an empty table gives an
        /// empty list, not null.
        /// </summary>
        public static List<Quote_Pref> SelectAll()
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sql);

                // The reader loop runs inside the using block, so all rows are read before the
                // connection is disposed at the end of the block.
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        /// <summary>
        /// Looks up one row by primary key and returns null when nothing usable is found.
        /// </summary>
        public static Quote_Pref SelectById(int id)
        {
            Quote_Pref entity = new Quote_Pref();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Query
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                // Command						
                IDbCommand command = DataConnection.Command(connection, sql);

                // Parameter							
                AddParameter(command, "ID", id);

                connection.Open();

                // DataReader
                IDataReader reader = command.ExecuteReader();
                // If more than one row came back, each one overwrites entity, so the last row read
                // is the one returned.
                while (reader.Read())
                {
                    entity = ToObject(reader);
                }
            }
            // Not-found is detected through the ID rather than a row count: with no match, entity
            // is still the fresh Quote_Pref from the start of the method, and any ID of zero or
            // below is treated as missing even if the row exists.
            if (entity.ID > 0)
            {
                return LoadObject(entity);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Equality filter on one column; fieldName.ToString() becomes the column name, so enum
        /// member names must match the table's column names exactly. The value itself is bound as a
        /// parameter.
        /// </summary>
        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName, object value)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, fieldName Organisation with value 5 gives "SELECT * FROM
                // Quote_Prefs WHERE Organisation = @value" with @value bound to 5.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName, string operatorType, object value)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName1, string operatorType1, object value1, Constants.Quote_PrefFields fieldName2, string operatorType2, object value2)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        /// <summary>
        /// joinOperand is placed in the SQL exactly as given, with no parentheses, so it must be a
        /// SQL connective such as AND or OR.
        /// </summary>
        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.Quote_PrefFields fieldName2, string operatorType2, object value2)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        /// <summary>
        /// Three conditions are joined with no grouping, so normal SQL precedence applies: with
        /// joinOperand1 OR and joinOperand2 AND, the filter is A OR (B AND C), not (A OR B) AND C.
        /// </summary>
        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.Quote_PrefFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.Quote_PrefFields fieldName3, string operatorType3, object value3)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        /// <summary>
        /// Equality filter plus ORDER BY on sortField's enum name; no direction is given, so rows
        /// come back in the database's default ascending order.
        /// </summary>
        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName, object value, Constants.Quote_PrefFields sortField)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }

        /// <summary>
        /// Combines the operator overload with the sorted overload: a single condition checked
        /// through CheckOperator, then ORDER BY sortField.
        /// </summary>
        public static List<Quote_Pref> SelectBy(Constants.Quote_PrefFields fieldName, string operatorType, object value, Constants.Quote_PrefFields sortField)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    entities.Add(ToObject(reader));
                }
            }
            return LoadObjects(entities);
        }		

        public static bool Insert(ref Quote_Pref quote_pref)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Query
                string sql = "INSERT INTO " + _tableName + " (" + _Organisation + ", " + _LastQuoteNum + ", " + _LastQuoteDate + ", " + _QuotePrefix + ", " + _AutoQuoteNum + ", " + _AutoQuoteEmail + ", " + _QuoteEveryChange + ", " + _QuoteCustNotif + ", " + _QuoteSuperNotif + ", " + _QuoteNotificationEmails + ", " + _QuoteForm + ", " + _DefaultAdminPercentage + ", " + _DefaultMarginPercentage + ", " + _MarginOnCOGSOnly + ") VALUES (@Organisation, @LastQuoteNum, @LastQuoteDate, @QuotePrefix, @AutoQuoteNum, @AutoQuoteEmail, @QuoteEveryChange, @QuoteCustNotif, @QuoteSuperNotif, @QuoteNotificationEmails, @QuoteForm, @DefaultAdminPercentage, @DefaultMarginPercentage, @MarginOnCOGSOnly) SET @ID = SCOPE_IDENTITY();";

                // Command
                IDbCommand command = DataConnection.Command(connection, sql);

                // Parameters
                AddParameter(command, "Organisation", quote_pref.Organisation);
                AddParameter(command, "LastQuoteNum", quote_pref.LastQuoteNum);
                AddParameter(command, "LastQuoteDate", quote_pref.LastQuoteDate);
                AddParameter(command, "QuotePrefix", quote_pref.QuotePrefix);
                AddParameter(command, "AutoQuoteNum", quote_pref.AutoQuoteNum);
                AddParameter(command, "AutoQuoteEmail", quote_pref.AutoQuoteEmail);
                AddParameter(command, "QuoteEveryChange", quote_pref.QuoteEveryChange);
                AddParameter(command, "QuoteCustNotif", quote_pref.QuoteCustNotif);
                AddParameter(command, "QuoteSuperNotif", quote_pref.QuoteSuperNotif);
                AddParameter(command, "QuoteNotificationEmails", quote_pref.QuoteNotificationEmails);
                AddParameter(command, "QuoteForm", quote_pref.QuoteForm);
				AddParameter(command, "DefaultAdminPercentage", quote_pref.DefaultAdminPercentage);
				AddParameter(command, "DefaultMarginPercentage", quote_pref.DefaultMarginPercentage);
				AddParameter(command, "MarginOnCOGSOnly", quote_pref.MarginOnCOGSOnly);
                
                // The output parameter is added with a null value and type Int32 so the provider
                // can return the new key through it after execution.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept here so its Value can be read once
                // ExecuteNonQuery has run.
                IDataParameter outputId = (IDataParameter)command.Parameters["ID"];
                
                // Execution
                connection.Open();
                // The count covers the INSERT, so true means one row was written.
                rowAffected = command.ExecuteNonQuery();

                // The generated key is copied back onto the caller's entity, so later Update or
                // Delete calls with this object target the new row.
                quote_pref.ID = (int)outputId.Value;
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Overwrites all fourteen data columns of the row whose ID matches quote_pref.ID, so any
        /// property left unset on the entity is written as well. It returns false when no row has
        /// that ID.
        /// </summary>
        public static bool Update(Quote_Pref quote_pref)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Query
                string sql = "UPDATE " + _tableName + " SET " + _Organisation + "=@Organisation, " + _LastQuoteNum + "=@LastQuoteNum, " + _LastQuoteDate + "=@LastQuoteDate, " + _QuotePrefix + "=@QuotePrefix, " + _AutoQuoteNum + "=@AutoQuoteNum, " + _AutoQuoteEmail + "=@AutoQuoteEmail, " + _QuoteEveryChange + "=@QuoteEveryChange, " + _QuoteCustNotif + "=@QuoteCustNotif, " + _QuoteSuperNotif + "=@QuoteSuperNotif, " + _QuoteNotificationEmails + "=@QuoteNotificationEmails, " + _QuoteForm + "=@QuoteForm, " + _DefaultAdminPercentage + "=@DefaultAdminPercentage, " + _DefaultMarginPercentage + "=@DefaultMarginPercentage, " + _MarginOnCOGSOnly + "=@MarginOnCOGSOnly WHERE " + _ID + "=@ID";

                // Command
                IDbCommand command = DataConnection.Command(connection, sql);

                // Parameters
                AddParameter(command, "ID", quote_pref.ID);
                // Parameters are bound by name, so the order they are added in does not have to
                // match their order in the SQL text.
                AddParameter(command, "Organisation", quote_pref.Organisation);
                AddParameter(command, "LastQuoteNum", quote_pref.LastQuoteNum);
                AddParameter(command, "LastQuoteDate", quote_pref.LastQuoteDate);
                AddParameter(command, "QuotePrefix", quote_pref.QuotePrefix);
                AddParameter(command, "AutoQuoteNum", quote_pref.AutoQuoteNum);
                AddParameter(command, "AutoQuoteEmail", quote_pref.AutoQuoteEmail);
                AddParameter(command, "QuoteEveryChange", quote_pref.QuoteEveryChange);
                AddParameter(command, "QuoteCustNotif", quote_pref.QuoteCustNotif);
                AddParameter(command, "QuoteSuperNotif", quote_pref.QuoteSuperNotif);
                AddParameter(command, "QuoteNotificationEmails", quote_pref.QuoteNotificationEmails);
                AddParameter(command, "QuoteForm", quote_pref.QuoteForm);
				AddParameter(command, "DefaultAdminPercentage", quote_pref.DefaultAdminPercentage);
				AddParameter(command, "DefaultMarginPercentage", quote_pref.DefaultMarginPercentage);
				AddParameter(command, "MarginOnCOGSOnly", quote_pref.MarginOnCOGSOnly);
                
                // Execution
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Only quote_pref.ID is used; the other properties are ignored. It returns false when no
        /// row had that ID.
        /// </summary>
        public static bool Delete(Quote_Pref quote_pref)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Query							
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                // Command										
                IDbCommand command = DataConnection.Command(connection, sql);

                // Parameter
                AddParameter(command, "ID", quote_pref.ID);
                // Execution
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Removes every row in the table with no filter; it returns false when the table was
        /// already empty, as well as when nothing could be deleted.
        /// </summary>
        public static bool DeleteAll()
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Query
                string sql = "DELETE FROM " + _tableName;

                // Command										
                IDbCommand command = DataConnection.Command(connection, sql);
                // Execution
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Builds one entity from the reader's current row. Each non-null value is turned into a
        /// string and parsed back into the property type; null columns are skipped, so those
        /// properties keep the values a new Quote_Pref starts with.
        /// </summary>
        private static Quote_Pref ToObject(IDataReader reader)
        {
            Quote_Pref entity = new Quote_Pref();
            // ID has no DBNull check, so the ID column must never be null; int.Parse would throw
            // on the empty string DBNull gives.
            entity.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Organisation] != DBNull.Value)
            entity.Organisation = int.Parse(reader[_Organisation].ToString());
            if (reader[_LastQuoteNum] != DBNull.Value)
            entity.LastQuoteNum = reader[_LastQuoteNum].ToString();
            if (reader[_LastQuoteDate] != DBNull.Value)
            entity.LastQuoteDate = DateTime.Parse(reader[_LastQuoteDate].ToString());
            if (reader[_QuotePrefix] != DBNull.Value)
            entity.QuotePrefix = reader[_QuotePrefix].ToString();
            if (reader[_AutoQuoteNum] != DBNull.Value)
            entity.AutoQuoteNum = bool.Parse(reader[_AutoQuoteNum].ToString());
            if (reader[_AutoQuoteEmail] != DBNull.Value)
            entity.AutoQuoteEmail = bool.Parse(reader[_AutoQuoteEmail].ToString());
            if (reader[_QuoteEveryChange] != DBNull.Value)
            entity.QuoteEveryChange = bool.Parse(reader[_QuoteEveryChange].ToString());
            if (reader[_QuoteCustNotif] != DBNull.Value)
            entity.QuoteCustNotif = bool.Parse(reader[_QuoteCustNotif].ToString());
            if (reader[_QuoteSuperNotif] != DBNull.Value)
            entity.QuoteSuperNotif = bool.Parse(reader[_QuoteSuperNotif].ToString());
            if (reader[_QuoteNotificationEmails] != DBNull.Value)
            entity.QuoteNotificationEmails = reader[_QuoteNotificationEmails].ToString();
            if (reader[_QuoteForm] != DBNull.Value)
            entity.QuoteForm = int.Parse(reader[_QuoteForm].ToString());
			if (reader[_DefaultAdminPercentage] != DBNull.Value)
			entity.DefaultAdminPercentage = decimal.Parse(reader[_DefaultAdminPercentage].ToString());
			if (reader[_DefaultMarginPercentage] != DBNull.Value)
			entity.DefaultMarginPercentage = decimal.Parse(reader[_DefaultMarginPercentage].ToString());
			if (reader[_MarginOnCOGSOnly] != DBNull.Value)
			entity.MarginOnCOGSOnly = bool.Parse(reader[_MarginOnCOGSOnly].ToString());
            return entity;
        }

        /// <summary>
        /// Returns its argument unchanged, so callers get exactly the entity ToObject built.
        /// </summary>
        private static Quote_Pref LoadObject(Quote_Pref quote_pref)
        {
            return quote_pref;
        }

        /// <summary>
        /// Copies the references into a new list in the same order, passing each one through
        /// LoadObject; an empty input gives an empty list.
        /// </summary>
        private static List<Quote_Pref> LoadObjects(List<Quote_Pref> quote_prefs)
        {
            List<Quote_Pref> entities = new List<Quote_Pref>();
            foreach (Quote_Pref entity in quote_prefs)
            {
                entities.Add(LoadObject(entity));
            }
            return entities;
        }
    }
}
