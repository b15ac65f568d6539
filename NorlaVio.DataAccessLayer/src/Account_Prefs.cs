/*
 * Reads and writes rows of the Account_Prefs table as BusinessEntities.Account_Prefs objects
 * through static ADO.NET methods. Each public method opens its own connection from DataConnection
 * inside a using block, builds a SQL string from the column-name fields, binds values with
 * AddParameter and either executes a reader or a non-query. Every reader row goes through
 * ToObject, and select results then pass through LoadObject or LoadObjects before being returned.
 * Write methods report success as whether at least one row was affected, and Insert also copies
 * the database-generated ID back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access class with only static members that maps Account_Prefs rows to entity objects;
    /// it keeps no state between calls apart from the constant column-name strings.
    /// </summary>
    public class Account_Prefs : DataAccessObject
    {
        #region Field Variables
        
        /// <summary>
        /// Table and column names used to build every SQL statement here; renaming a column in the
        /// database means changing the matching string, and ToObject reads the reader by these same
        /// names.
        /// </summary>
        private static string _tableName = "Account_Prefs";
        private static string _ID = "ID";
        private static string _Active = "Active";
        private static string _UseArrow = "UseArrow";
        private static string _UseMYOB = "UseMYOB";
        private static string _UseQuicken = "UseQuicken";
        private static string _UseXero = "UseXero";
        private static string _FlagExportedAsPaid = "FlagExportedAsPaid";
        private static string _Licenses = "Licenses";
        private static string _EnforceCreditHold = "EnforceCreditHold";

        #endregion

        #region " Select All Methods "

        /// <summary>
        /// Returns every row of the table in the order the database returns them, or an empty list
        /// when the table has no rows.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectAll()
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // No WHERE or ORDER BY clause, so row order is whatever the server chooses.
                string sql = "SELECT * FROM " + _tableName;
        
                IDbCommand cmd = DataConnection.Command(conn, sql);

                conn.Open();
                
                IDataReader Reader = cmd.ExecuteReader();

                // Rows are turned into entities inside the using block because the reader needs
                // the open connection.
                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            // The list is passed through LoadObjects, which returns a new list holding the same
            // entities.
            return LoadObjects(objAccount_PrefsColl);
            
        }

        #endregion " Select All Methods "

        #region " Select By ID Methods "

        /// <summary>
        /// Looks up one row by primary key and returns null when no entity with a positive ID is
        /// read.
        /// </summary>
        public static BusinessEntities.Account_Prefs SelectById(int id)
        {
            BusinessEntities.Account_Prefs obj = new BusinessEntities.Account_Prefs();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID",
                    _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);

				// Binds the id to the @ID placeholder in the WHERE clause.
				AddParameter(cmd, "ID", id);

				conn.Open();

                IDataReader Reader = cmd.ExecuteReader();

                // If more than one row matched, each overwrites obj and the last one read is kept.
                while (Reader.Read())
                {
                    obj = ToObject(Reader);
                }
            }
            // When no row matches, obj is still the entity built above, so whether null is
            // returned then depends on that entity's starting ID; a row read from the table
            // returns the entity through LoadObject when its ID is above zero.
            if (obj.ID > 0)
            {
                return LoadObject(obj);
            }
            else
            {
                return null;
            }
        }

        #endregion

        #region " SelectBy Unique Field "

        /// <summary>
        /// Returns all rows whose chosen column equals value, for example fieldName UseXero with
        /// value true selects the rows flagged for that export.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName, object value)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // Concatenating the enum writes its member name into the SQL, so each
                // Constants.Account_PrefsFields member name has to match a real column name; only
                // the value is sent as a parameter.
                string sql = "SELECT * FROM "+_tableName+" WHERE " + fieldName + " = @value";
        					
                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd,"@value" , value);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // Whatever string CheckOperator returns is inserted as it stands, with spaces
                // around it, between the column name and the parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
        				
                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd,"@value" , value);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        #endregion


        #region " SelectBy Methods "

        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName1, string operatorType1, object value1, Constants.Account_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // The AND is fixed in the text here; the next overload lets the caller pick the
                // joining word.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd,"@value2" , value2);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        /// <summary>
        /// Like the two-condition overload, but joinOperand is placed between the conditions as the
        /// caller passes it, for example "OR" to match rows meeting either condition.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.Account_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // joinOperand is not passed through CheckOperator, so its text becomes part of the
                // WHERE clause as given.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
        				
                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd,"@value2" , value2);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        /// <summary>
        /// Three-condition filter; joinOperand1 links the first and second conditions and
        /// joinOperand2 links the second and third, with SQL's own precedence deciding grouping
        /// when AND and OR are mixed, since no parentheses are added.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.Account_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.Account_PrefsFields fieldName3, string operatorType3, object value3)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // Parameters @value1 to @value3 line up with the three conditions in order.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				AddParameter(cmd,"@value3" , value3);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        /// <summary>
        /// Equality filter with results sorted ascending by sortField, whose enum name is written
        /// directly after ORDER BY.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName, object value, Constants.Account_PrefsFields sortField)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                // No ASC or DESC is given, so the server's default ascending order applies.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "@value", value);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        /// <summary>
        /// Operator-based filter combined with sorting on sortField; the operator goes through
        /// CheckOperator as in the other overloads.
        /// </summary>
        public static List<BusinessEntities.Account_Prefs> SelectBy(Constants.Account_PrefsFields fieldName, string operatorType, object value, Constants.Account_PrefsFields sortField)
        {
            List<BusinessEntities.Account_Prefs> objAccount_PrefsColl = new List<BusinessEntities.Account_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "@value", value);

				conn.Open();
								
                IDataReader Reader = cmd.ExecuteReader();

                while (Reader.Read())
                {
                    objAccount_PrefsColl.Add(ToObject(Reader));
                }
            }
            return LoadObjects(objAccount_PrefsColl);

        }

        #endregion


        #region " CRUD Methods "

        #region " Insert Method "

        /// <summary>
        /// Inserts a new row and writes the generated key into account_prefs.ID, which is why the
        /// entity is passed by ref; returns true when the insert affected a row.
        /// </summary>
        public static Boolean Insert(ref BusinessEntities.Account_Prefs account_prefs)
        {
            int recordsAffected = 0;
        
            using (IDbConnection conn = DataConnection.Connection())
            {

                // ID is left out of the column list so the database assigns it, and SCOPE_IDENTITY
                // in the same batch returns the identity created by this INSERT in this scope.
                string sql = "INSERT INTO " + _tableName + 
                    " (" + 
                _Active + ", " + 
                _UseArrow + ", " + 
                _UseMYOB + ", " + 
                _UseQuicken + ", " + 
                _UseXero + ", " + 
                _FlagExportedAsPaid + ", " + 
                _Licenses + ", " + 
                _EnforceCreditHold + ") " +
                
                    "VALUES (" + "@Active, @UseArrow, @UseMYOB, @UseQuicken, @UseXero, @FlagExportedAsPaid, @Licenses, @EnforceCreditHold) " +

                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "Active", account_prefs.Active);
				AddParameter(cmd, "UseArrow", account_prefs.UseArrow);
				AddParameter(cmd, "UseMYOB", account_prefs.UseMYOB);
				AddParameter(cmd, "UseQuicken", account_prefs.UseQuicken);
				AddParameter(cmd, "UseXero", account_prefs.UseXero);
				AddParameter(cmd, "FlagExportedAsPaid", account_prefs.FlagExportedAsPaid);
				AddParameter(cmd, "Licenses", account_prefs.Licenses);
				AddParameter(cmd, "EnforceCreditHold", account_prefs.EnforceCreditHold);
				// The output parameter has no input value and is declared Int32 so the driver can
				// carry the new key back after execution.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the parameter is kept so its Value can be read once the command
                // has run.
                IDataParameter newID = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();

                recordsAffected = cmd.ExecuteNonQuery();

                // The output value is only filled in after ExecuteNonQuery returns, so this read
                // has to follow the execute call.
                account_prefs.ID = (int)newID.Value;
            }
            // ExecuteNonQuery counts the rows touched by the INSERT, so one inserted row gives 1
            // and true.
            return (recordsAffected > 0);
        }

        #endregion


        #region " Update Method "

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches the entity; returns false
        /// when no row has that ID.
        /// </summary>
        public static Boolean Update(BusinessEntities.Account_Prefs account_prefs)
        {
            int recordsAffected = 0;
        
            using (IDbConnection conn = DataConnection.Connection())
            {
                // All eight data columns are set each time, so the caller must pass a fully
                // populated entity or unset values will replace stored ones.
                string sql = "UPDATE " + _tableName + " SET " + _Active + "=@Active, " + _UseArrow + "=@UseArrow, " + _UseMYOB + "=@UseMYOB, " + _UseQuicken + "=@UseQuicken, " + _UseXero + "=@UseXero, " + _FlagExportedAsPaid + "=@FlagExportedAsPaid, " + _Licenses + "=@Licenses, " + _EnforceCreditHold + "=@EnforceCreditHold WHERE " + _ID + "=@ID";
                
                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "ID", account_prefs.ID);
				AddParameter(cmd, "Active", account_prefs.Active);
				AddParameter(cmd, "UseArrow", account_prefs.UseArrow);
				AddParameter(cmd, "UseMYOB", account_prefs.UseMYOB);
				AddParameter(cmd, "UseQuicken", account_prefs.UseQuicken);
				AddParameter(cmd, "UseXero", account_prefs.UseXero);
				AddParameter(cmd, "FlagExportedAsPaid", account_prefs.FlagExportedAsPaid);
				AddParameter(cmd, "Licenses", account_prefs.Licenses);
				AddParameter(cmd, "EnforceCreditHold", account_prefs.EnforceCreditHold);

                conn.Open();

                recordsAffected = cmd.ExecuteNonQuery();
            }
            // Zero rows affected, for example an entity whose ID was never saved, gives false.
            return (recordsAffected > 0);
            
        }

        #endregion

        #region " Delete Methods "

        /// <summary>
        /// Deletes the row matching the entity's ID; only ID is read from the object, and false
        /// means no row had it.
        /// </summary>
        public static Boolean Delete(BusinessEntities.Account_Prefs account_prefs)
        {
            int recordsAffected = 0;
        
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID",  _tableName, _ID);
                                
                IDbCommand cmd = DataConnection.Command(conn, sql);

				AddParameter(cmd, "ID", account_prefs.ID);

                conn.Open();

                recordsAffected = cmd.ExecuteNonQuery();
            }
            return (recordsAffected > 0);
        }

        /// <summary>
        /// Removes every row of the table and returns false when the table was already empty, since
        /// zero rows are affected then.
        /// </summary>
        public static Boolean DeleteAll()
        {
            int recordsAffected = 0;
        
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "DELETE FROM " + _tableName;
                
                IDbCommand cmd = DataConnection.Command(conn, sql);

                conn.Open();

                recordsAffected = cmd.ExecuteNonQuery();
            }
            // Any positive count, such as 5 rows deleted, returns true; the count itself is not
            // exposed.
            return (recordsAffected > 0);
        }

        #endregion

        #endregion

        #region " Private Methods "

        #region " ToObject "

        /// <summary>
        /// Builds an entity from the reader's current row by column name; columns holding NULL are
        /// skipped, so those properties keep whatever value a new entity starts with.
        /// </summary>
        private static BusinessEntities.Account_Prefs ToObject(IDataReader reader)
        {
            BusinessEntities.Account_Prefs objAccount_Prefs = new BusinessEntities.Account_Prefs();

            // ID is read without a DBNull check, as the key column is expected to always hold a
            // value.
            objAccount_Prefs.ID = int.Parse(reader[_ID].ToString());
            // Each flag is converted through its string form; a bit column read as a bool gives
            // "True" or "False", which Boolean.Parse accepts.
            if (reader[_Active] != DBNull.Value)
                objAccount_Prefs.Active = Boolean.Parse(reader[_Active].ToString());
            if (reader[_UseArrow] != DBNull.Value)
                objAccount_Prefs.UseArrow = Boolean.Parse(reader[_UseArrow].ToString());
            if (reader[_UseMYOB] != DBNull.Value)
                objAccount_Prefs.UseMYOB = Boolean.Parse(reader[_UseMYOB].ToString());
            if (reader[_UseQuicken] != DBNull.Value)
                objAccount_Prefs.UseQuicken = Boolean.Parse(reader[_UseQuicken].ToString());
            if (reader[_UseXero] != DBNull.Value)
                objAccount_Prefs.UseXero = Boolean.Parse(reader[_UseXero].ToString());
            if (reader[_FlagExportedAsPaid] != DBNull.Value)
                objAccount_Prefs.FlagExportedAsPaid = Boolean.Parse(reader[_FlagExportedAsPaid].ToString());
            // Licenses is the only data column parsed as an integer; the rest are read as
            // booleans.
            if (reader[_Licenses] != DBNull.Value)
                objAccount_Prefs.Licenses = int.Parse(reader[_Licenses].ToString());
            if (reader[_EnforceCreditHold] != DBNull.Value)
                objAccount_Prefs.EnforceCreditHold = Boolean.Parse(reader[_EnforceCreditHold].ToString());

            return objAccount_Prefs;
        }

        #endregion

        #region " Load Methods "

        /// <summary>
        /// Returns the same instance unchanged; LoadObjects and SelectById route every result
        /// through it, so any change here applies to all select results.
        /// </summary>
        private static BusinessEntities.Account_Prefs LoadObject(BusinessEntities.Account_Prefs account_prefs)
        {
            return account_prefs;
        }

        /// <summary>
        /// Builds a new list by passing each item through LoadObject in order; an empty input gives
        /// an empty list.
        /// </summary>
        private static List<BusinessEntities.Account_Prefs> LoadObjects(List<BusinessEntities.Account_Prefs> account_prefss)
        {
            List<BusinessEntities.Account_Prefs> objAccount_Prefss = new List<BusinessEntities.Account_Prefs>();

            foreach (BusinessEntities.Account_Prefs item in account_prefss)
            {
                objAccount_Prefss.Add(LoadObject(item));
            }

            return objAccount_Prefss;
        }

        #endregion

        #endregion

    }
}
