/*
 * Maps rows of the Quote table to Quote objects and back, using SQL text built from the
 * column-name fields below, with values bound as command parameters. Each public method opens its
 * own connection from DataConnection, runs one statement and disposes the connection when its
 * using block ends, so no connection or transaction is shared between calls. Reads turn each row
 * into a Quote with ToObject, then pass it through LoadObjects or LoadObject before handing it to
 * the caller. Writes report success as whether the statement affected at least one row, and Insert
 * also writes the generated key back into the caller's object.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using System.Data;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer {
    /// <summary>
    /// Static-only data access for quotes; it keeps no per-instance state, and the only shared data
    /// are the static name strings.
    /// </summary>
    public class Quotes : DataAccessObject
    {	
        /// <summary>
        /// Table and column names are spliced into SQL text, and ToObject reads columns by these
        /// same names, so renaming a column means changing both the string here and the database.
        /// </summary>
        private static string _tableName = "Quote";
        /// <summary>
        /// Key column, used in the WHERE clauses of the lookup, update and delete methods; Insert
        /// and Update never write it.
        /// </summary>
        private static string _ID = "ID";
        private static string _QuoteNum = "QuoteNum";
        private static string _QuoteName = "QuoteName";
        private static string _CustomerID = "CustomerID";
        private static string _RequestedBy = "RequestedBy";
        private static string _CreatedBy = "CreatedBy";
        private static string _Supervisor = "Supervisor";
        private static string _QuoteStatus = "QuoteStatus";
        private static string _QuoteDateTime = "QuoteDateTime";
        private static string _QuoteValue = "QuoteValue";
        private static string _Notes = "Notes";
        private static string _Comments = "Comments";
        private static string _AdminPercentage = "AdminPercentage";
        private static string _Margin = "Margin";
        private static string _MarginOnCOGSOnly = "MarginOnCOGSOnly";
        
        /// <summary>
        /// Returns every row of the table as a Quote list, in whatever order the database gives; an
        /// empty table gives an empty list, not null.
        /// </summary>
        public static List<Quote> SelectAll() {
            List<Quote> quots = new List<Quote>();

            using(IDbConnection conn = DataConnection.Connection())
            {
                // SELECT * returns all columns and ToObject picks the ones it needs by name, so
                // extra columns are ignored but a missing one makes the reader indexer throw.
                string SQLStatement = "SELECT * FROM " + _tableName;

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                // The connection is opened only after the command is built; the using block closes
                // it even when the reader or ToObject throws.
                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            // Results pass through LoadObjects, so every list-returning read takes the same final
            // step.
            return Quotes.LoadObjects(quots);
        }
        
        /// <summary>
        /// Looks up one quote by key and returns null when no row matches.
        /// </summary>
        public static Quote SelectById(int id) {
            // Starts from a blank Quote so the ID check below can tell a missing row from a loaded
            // one.
            Quote quot = new Quote();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string SQLStatement = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                DataAccessObject.AddParameter(comm, "ID", id);
                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    // The loop keeps overwriting quot, so if several rows shared the key, the last
                    // one read would be returned.
                    while (reader.Read())
                    {
                        quot = ToObject(reader);
                    }
                }
            }

            // With no matching row, quot is still the blank object from above. Only an ID greater
            // than zero counts as found, so a stored row whose key is 0 or below also comes back
            // as null.
            if (quot.ID > 0)
            {
                return Quotes.LoadObject(quot);
            }
            return null;
        }

        public static List<Quote> SelectBy(Constants.QuoteFields fieldName, object value) {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // For example, a member named CustomerID with value 7 gives SELECT * FROM Quote
                // WHERE CustomerID = @value, with @value bound to 7.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName.ToString() +
                                       " = @value";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);                
                // The value goes in as a parameter whatever its type, and no rows found gives an
                // empty list.
                DataAccessObject.AddParameter(comm, "@value", value);

                conn.Open();
                using(IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Works like the equality filter, but the comparison text is whatever CheckOperator
        /// returns for the caller's operatorType string.
        /// </summary>
        public static List<Quote> SelectBy(Constants.QuoteFields fieldName, string operatorType, object value)
        {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator sits between the column and the placeholder, giving WHERE column op
                // @value.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName.ToString() +
                                       " " + CheckOperator(operatorType) +
                                       " @value";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);                
                DataAccessObject.AddParameter(comm, "@value", value);

                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Two conditions, always joined with AND; each value has its own numbered placeholder, so
        /// the two bindings cannot collide.
        /// </summary>
        public static List<Quote> SelectBy(Constants.QuoteFields fieldName1, string operatorType1, object value1,
                                            Constants.QuoteFields fieldName2, string operatorType2, object value2)
        {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName1.ToString() +
                                       " " + CheckOperator(operatorType1) +
                                       " @value1 AND " +
                                       fieldName2.ToString() +
                                       " " + CheckOperator(operatorType2) +
                                       " @value2";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                // These parameter names must match @value1 and @value2 in the SQL above; adding a
                // condition means adding both a placeholder and its parameter.
                DataAccessObject.AddParameter(comm, "@value1", value1);
                DataAccessObject.AddParameter(comm, "@value2", value2);

                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Like the two-condition overload, but joinOperand is concatenated into the SQL exactly as
        /// given between the two conditions, so it must be valid SQL text such as AND or OR.
        /// </summary>
        public static List<Quote> SelectBy(
                    Constants.QuoteFields fieldName1, string operatorType1, object value1, string joinOperand,
                    Constants.QuoteFields fieldName2, string operatorType2, object value2)
        {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // With fields A and B and joinOperand OR, this yields WHERE A op1 @value1  OR B
                // op2 @value2, where op1 and op2 are CheckOperator's results; the doubled spaces
                // make no difference to SQL.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName1.ToString() +
                                       " " + CheckOperator(operatorType1) +
                                       " @value1  " + joinOperand + " " +
                                       fieldName2.ToString() +
                                       " " + CheckOperator(operatorType2) +
                                       " @value2";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                DataAccessObject.AddParameter(comm, "@value1", value1);
                DataAccessObject.AddParameter(comm, "@value2", value2);

                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }
            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Three conditions combined with two caller-given join words and no parentheses, so mixed
        /// joins follow SQL precedence, where AND binds tighter than OR.
        /// </summary>
        public static List<Quote> SelectBy(Constants.QuoteFields fieldName1, string operatorType1, object value1, string joinOperand1,
                                                  Constants.QuoteFields fieldName2, string operatorType2, object value2, string joinOperand2,
                                                  Constants.QuoteFields fieldName3, string operatorType3, object value3)
        {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection()) {

                // For example, A = @value1 OR B = @value2 AND C = @value3 is evaluated as A OR (B
                // AND C), not (A OR B) AND C.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName1.ToString() +
                                        " " + CheckOperator(operatorType1) +
                                        " @value1  " + joinOperand1 + " " +
                                        fieldName2.ToString() +
                                        " " + CheckOperator(operatorType2) +
                                        " @value2   " + joinOperand2 + " " +
                                        fieldName3.ToString() +
                                        " " + CheckOperator(operatorType3) +
                                        " @value3";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                DataAccessObject.AddParameter(comm, "@value1", value1);
                DataAccessObject.AddParameter(comm, "@value2", value2);
                DataAccessObject.AddParameter(comm, "@value3", value3);

                conn.Open();
                using (IDataReader reader = comm.ExecuteReader()) {
                    while (reader.Read()) {
                        quots.Add(ToObject(reader));
                    }
                }
            }
            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Equality filter on one column with results ordered by sortField. The sort column also
        /// comes from the enum name, and no direction is given, so SQL's default ascending order
        /// applies.
        /// </summary>
        public static List<Quote> SelectBy(Constants.QuoteFields fieldName, object value, Constants.QuoteFields sortField)
        {	
            List<Quote> quots = new List<Quote>();

            using(IDbConnection conn = DataConnection.Connection()) {
                // ORDER BY follows the WHERE clause directly, giving WHERE column = @value ORDER
                // BY sortColumn.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName.ToString() +
                                       " = @value ORDER BY " + sortField.ToString();

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);                
                DataAccessObject.AddParameter(comm, "@value", value);

                conn.Open();
                using(IDataReader reader = comm.ExecuteReader()) {
                    while (reader.Read()) {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Combines the CheckOperator comparison with the ORDER BY of the overload above.
        /// </summary>
        public static List<Quote> SelectBy(Constants.QuoteFields fieldName, string operatorType, object value, Constants.QuoteFields sortField)
        {
            List<Quote> quots = new List<Quote>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The space before ORDER BY separates it from the @value placeholder; without it
                // the SQL would not parse.
                string SQLStatement = "SELECT * FROM " + _tableName +
                                       " WHERE " + fieldName.ToString() +
                                       " " + CheckOperator(operatorType) +
                                       " @value" +
                                       " ORDER BY " + sortField.ToString();

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                DataAccessObject.AddParameter(comm, "@value", value);

                conn.Open();
                using (IDataReader reader = comm.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        quots.Add(ToObject(reader));
                    }
                }
            }

            return Quotes.LoadObjects(quots);
        }

        /// <summary>
        /// Inserts the quote and sets quot.ID to the key the database generates; the ref parameter
        /// makes that assignment visible through the caller's variable.
        /// </summary>
        public static bool Insert(ref Quote quot) {
            int result = 0;
            using(IDbConnection conn = DataConnection.Connection())
            {
                // ID is left out of the column list so the database assigns it. The trailing SET
                // @ID = SCOPE_IDENTITY() copies the new identity into the output parameter in the
                // same batch. The column list and the VALUES placeholders must stay in the same
                // order.
                string SQLStatement = "INSERT INTO " + _tableName + " (" +
											_QuoteNum + ", " +
											_QuoteName + ", " +
											_CustomerID + ", " +
											_RequestedBy + ", " +
											_CreatedBy + ", " +
											_Supervisor + ", " +
											_QuoteStatus + ", " +
											_QuoteDateTime + ", " +
											_QuoteValue + ", " +
											_Notes + ", " +
											_Comments + ", " +
											_AdminPercentage + ", " +
											_Margin + ", " +
											_MarginOnCOGSOnly + 
									  ") VALUES (" + 
											"@QuoteNum, " +
											"@QuoteName, " +
											"@CustomerID, " +
											"@RequestedBy, " +
											"@CreatedBy, " +
											"@Supervisor, " +
											"@QuoteStatus, " +
											"@QuoteDateTime, " +
											"@QuoteValue, " +
											"@Notes, " +
											"@Comments, " +
											"@AdminPercentage, " +
											"@Margin, " +
											"@MarginOnCOGSOnly" +
									  ") SET @ID = SCOPE_IDENTITY();";

                // Parameters are added in column order, and each name must match an @ placeholder
                // in the statement.
                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
			    DataAccessObject.AddParameter(comm, "QuoteNum", quot.QuoteNum);
			    DataAccessObject.AddParameter(comm, "QuoteName", quot.QuoteName);
			    DataAccessObject.AddParameter(comm, "CustomerID", quot.CustomerID);
			    DataAccessObject.AddParameter(comm, "RequestedBy", quot.RequestedBy);
			    DataAccessObject.AddParameter(comm, "CreatedBy", quot.CreatedBy);
			    DataAccessObject.AddParameter(comm, "Supervisor", quot.Supervisor);
			    DataAccessObject.AddParameter(comm, "QuoteStatus", quot.QuoteStatus);
			    DataAccessObject.AddParameter(comm, "QuoteDateTime", quot.QuoteDateTime);
			    DataAccessObject.AddParameter(comm, "QuoteValue", quot.QuoteValue);
			    DataAccessObject.AddParameter(comm, "Notes", quot.Notes);
			    DataAccessObject.AddParameter(comm, "Comments", quot.Comments);
			    DataAccessObject.AddParameter(comm, "AdminPercentage", quot.AdminPercentage);
			    DataAccessObject.AddParameter(comm, "Margin", quot.Margin);
			    DataAccessObject.AddParameter(comm, "MarginOnCOGSOnly", quot.MarginOnCOGSOnly);

                // Output parameter that receives the identity. It is fetched back from
                // comm.Parameters by name so its Value can be read after the command runs.
                DataAccessObject.AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter paramID = (IDataParameter)comm.Parameters["ID"];

                conn.Open();
                result = comm.ExecuteNonQuery();
                // The output Value is filled only once ExecuteNonQuery has run, so this read must
                // follow it; the cast expects the batch to have produced an integer.
                quot.ID = (int)paramID.Value;
            }
            // True when the insert reported at least one affected row.
            return result > 0;
        }
        
        /// <summary>
        /// Overwrites every non-key column of the row whose key equals quot.ID with the object's
        /// current values, so fields left at their defaults on the object overwrite stored data
        /// too. Returns false when no row has that key.
        /// </summary>
        public static bool Update(Quote quot) {
            int result = 0;
            using(IDbConnection conn = DataConnection.Connection())
            {
                // Columns are in the same order as Insert; the space after the last assignment
                // keeps it apart from WHERE.
                string SQLStatement = "UPDATE " + _tableName + " SET " +
                                            _QuoteNum + "=@QuoteNum, "+
                                            _QuoteName + "=@QuoteName, "+
                                            _CustomerID + "=@CustomerID, "+
                                            _RequestedBy + "=@RequestedBy, "+
                                            _CreatedBy + "=@CreatedBy, "+
                                            _Supervisor + "=@Supervisor, " +
                                            _QuoteStatus + "=@QuoteStatus, " +
                                            _QuoteDateTime + "=@QuoteDateTime, " +
                                            _QuoteValue + "=@QuoteValue, " +
                                            _Notes + "=@Notes, " +
                                            _Comments + "=@Comments, " +
                                            _AdminPercentage + "=@AdminPercentage, " +
                                            _Margin + "=@Margin, " +
                                            _MarginOnCOGSOnly + "=@MarginOnCOGSOnly " +
									"WHERE " + _ID + "=@ID";

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);

                // ID is bound only for the WHERE clause and is never assigned to the row.
                DataAccessObject.AddParameter(comm, "ID", quot.ID);
                DataAccessObject.AddParameter(comm, "QuoteNum", quot.QuoteNum);
                DataAccessObject.AddParameter(comm, "QuoteName", quot.QuoteName);
                DataAccessObject.AddParameter(comm, "CustomerID", quot.CustomerID);
                DataAccessObject.AddParameter(comm, "RequestedBy", quot.RequestedBy);
                DataAccessObject.AddParameter(comm, "CreatedBy", quot.CreatedBy);
                DataAccessObject.AddParameter(comm, "Supervisor", quot.Supervisor);
                DataAccessObject.AddParameter(comm, "QuoteStatus", quot.QuoteStatus);
                DataAccessObject.AddParameter(comm, "QuoteDateTime", quot.QuoteDateTime);
                DataAccessObject.AddParameter(comm, "QuoteValue", quot.QuoteValue);
                DataAccessObject.AddParameter(comm, "Notes", quot.Notes);
                DataAccessObject.AddParameter(comm, "Comments", quot.Comments);
                DataAccessObject.AddParameter(comm, "AdminPercentage", quot.AdminPercentage);
                DataAccessObject.AddParameter(comm, "Margin", quot.Margin);
                DataAccessObject.AddParameter(comm, "MarginOnCOGSOnly", quot.MarginOnCOGSOnly);

                conn.Open();
                result = comm.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Deletes by key alone and ignores every other field of quot; false means no row had that
        /// ID.
        /// </summary>
        public static bool Delete(Quote quot) {
            int result = 0;
            using(IDbConnection conn = DataConnection.Connection()) {
                string SQLStatement = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);
                DataAccessObject.AddParameter(comm, "ID", quot.ID);

                conn.Open();
                result = comm.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Removes every row of the table, since the statement has no WHERE clause.
        /// </summary>
        public static bool DeleteAll() {
            int result = 0;
            using(IDbConnection conn = DataConnection.Connection()) {
                string SQLStatement = "DELETE FROM " + _tableName;

                IDbCommand comm = DataConnection.Command(conn, SQLStatement);

                conn.Open();
                result = comm.ExecuteNonQuery();
            }
            // An already empty table affects zero rows, so this returns false even though nothing
            // failed.
            return result > 0;
        }

        /// <summary>
        /// Builds a Quote from the reader's current row, so callers must call Read first. Each
        /// column is turned into text with ToString and then parsed back into the property's type.
        /// </summary>
        private static Quote ToObject(IDataReader reader)
        {
            Quote Quot = new Quote();
        			    // Unlike the other columns, ID has no DBNull check, so every row read must
        			    // have a key value.
        			    Quot.ID = int.Parse(reader[_ID].ToString());
	     // A column holding DBNull is skipped, and the property keeps whatever value a new Quote
	     // gives it.
	     if(reader[_QuoteNum] != System.DBNull.Value ) { Quot.QuoteNum = reader[_QuoteNum].ToString(); }
		if(reader[_QuoteName] != System.DBNull.Value ) { Quot.QuoteName = reader[_QuoteName].ToString(); }
	     if(reader[_CustomerID] != System.DBNull.Value ) { Quot.CustomerID = int.Parse(reader[_CustomerID].ToString()); }
	     if(reader[_RequestedBy] != System.DBNull.Value ) { Quot.RequestedBy = int.Parse(reader[_RequestedBy].ToString()); }
	     if(reader[_CreatedBy] != System.DBNull.Value ) { Quot.CreatedBy = int.Parse(reader[_CreatedBy].ToString()); }
	     if(reader[_Supervisor] != System.DBNull.Value ) { Quot.Supervisor = int.Parse(reader[_Supervisor].ToString()); }
	     if(reader[_QuoteStatus] != System.DBNull.Value ) { Quot.QuoteStatus = int.Parse(reader[_QuoteStatus].ToString()); }
	     // DateTime.Parse and decimal.Parse read the text using the current culture, the same
	     // culture ToString used to produce it.
	     if(reader[_QuoteDateTime] != System.DBNull.Value ) { Quot.QuoteDateTime = DateTime.Parse(reader[_QuoteDateTime].ToString()); }
	     if(reader[_QuoteValue] != System.DBNull.Value ) { Quot.QuoteValue = decimal.Parse(reader[_QuoteValue].ToString()); }
		if(reader[_Notes] != System.DBNull.Value ) { Quot.Notes = reader[_Notes].ToString(); }
		if(reader[_Comments] != System.DBNull.Value ) { Quot.Comments = reader[_Comments].ToString(); }
	     if(reader[_AdminPercentage] != System.DBNull.Value ) { Quot.AdminPercentage = decimal.Parse(reader[_AdminPercentage].ToString()); }
	     if(reader[_Margin] != System.DBNull.Value ) { Quot.Margin = decimal.Parse(reader[_Margin].ToString()); }
	    // bool.Parse accepts only text such as True or False, which is what a boolean value's
	    // ToString produces.
	    if(reader[_MarginOnCOGSOnly] != System.DBNull.Value ) { Quot.MarginOnCOGSOnly = bool.Parse(reader[_MarginOnCOGSOnly].ToString()); }

            return Quot;
        }
		
        /// <summary>
        /// Returns the same quote unchanged; SelectById and LoadObjects both call it.
        /// </summary>
        private static Quote LoadObject(Quote quot)
        {
            return quot;
        }
   
        /// <summary>
        /// Fills a new list through LoadObject, so the caller gets a list separate from the one the
        /// select method built, holding the same Quote objects.
        /// </summary>
        private static List<Quote> LoadObjects(List<Quote> quots)
        {
            List<Quote> Quots = new List<Quote>();
            foreach (Quote q in quots)
            {
                Quots.Add(Quotes.LoadObject(q));
            }
            return Quots;
        }
    }
}
