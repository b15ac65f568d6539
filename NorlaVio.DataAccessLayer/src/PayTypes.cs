/*
 * Maps rows of the PayType table to PayType objects and back through the ADO.NET interfaces. Every
 * public method opens its own connection from DataConnection inside a using block, builds SQL from
 * the static column-name fields, binds values with AddParameter, opens the connection and then
 * executes. Reads turn each row into an object with ToObject and then pass the list through
 * LoadObjects, which copies it item by item through LoadObject. The SelectBy overloads differ only
 * in how many field, operator and value conditions they add and whether they append ORDER BY.
 * Insert, Update, Delete and DeleteAll report success as more than zero affected rows.
 */
using System;
using System.Data;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
namespace NorlaVio.DataAccessLayer
{
    public class PayTypes : DataAccessObject
    {
        
        /// <summary>
        /// Table and column names used to build every statement; ToObject reads columns by these
        /// same names, so renaming one changes both the SQL and the row mapping.
        /// </summary>
        private static string _tableName = "PayType";
        private static string _ID = "ID";
        private static string _Description = "Description";
        private static string _Deposit = "Deposit";
        
        
        /// <summary>
        /// Returns every row; an empty table gives an empty list, not null.
        /// </summary>
        public static List<PayType> SelectAll()
        {
            List<PayType> paytypes = new List<PayType>();
            
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                string sSQL = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                
                // The connection is opened only after the command is built and just before
                // execution, and the using block closes it once the rows have been read.
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            // LoadObjects hands back a new list holding the same objects that were read.
            return LoadObjects(paytypes);
        }
        
        /// <summary>
        /// Looks up one row by primary key and returns null when no usable row comes back.
        /// </summary>
        public static PayType SelectById(int id)
        {
            PayType paytype = new PayType();
			
            using (IDbConnection conn = DataConnection.Connection())
            {               
                string sSQL = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);               
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // Each row read replaces paytype, so if several rows matched, the last one read is
                // returned.
                while (reader.Read())
                {
                    paytype = ToObject(reader);
                }
            }
            
            // If no row matched, paytype is still the object created above, so whether null comes
            // back depends on the ID it was constructed with; a stored row whose ID is 0 or below
            // is also reported as null.
            if (paytype.ID >0)
            {
                return LoadObject(paytype);
            }
            else
            {
                return null;
            }
        }
		
        public static List<PayType> SelectBy(PayTypeFields fieldName, object value)
        {
            List<PayType> paytypes = new List<PayType>();
			
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                // The parameter name is passed here with its @ prefix, whereas SelectById and the
                // write methods pass bare names; AddParameter receives each form as given.
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }
        
		
        public static List<PayType> SelectBy(PayTypeFields fieldName, string operatorType, object value)
        {
            List<PayType> paytypes = new List<PayType>();
			
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }

        public static List<PayType> SelectBy(PayTypeFields fieldName1, string operatorType1, object value1, PayTypeFields fieldName2, string operatorType2, object value2)
        {
            List<PayType> paytypes = new List<PayType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }
        /// <summary>
        /// Joins together a select statement using the 'and'or 'or' join for the where clause
        /// </summary>
        /// <param name="joinOperand">Accepts "AND' or "OR'</param>
        public static List<PayType> SelectBy(PayTypeFields fieldName1, string operatorType1, object value1, string joinOperand, PayTypeFields fieldName2, string operatorType2, object value2)
        {
            List<PayType> paytypes = new List<PayType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // joinOperand is placed as given between the two conditions, e.g. (Description,
                // "=", "Cash", "OR", Deposit, "=", true) yields "... WHERE Description = @value1
                // OR Deposit = @value2".
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }
        /// <summary>
        /// Joins three statements together either using 'and'or 'or' between the first two statements
        /// </summary>
        /// <param name="joinOperand1">Accepts "AND' or "OR'  Connects the first two statements</param>
        /// <param name="joinOperand2">Accepts "AND' or "OR'  Connects the second two statements</param>
        public static List<PayType> SelectBy(PayTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, PayTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, PayTypeFields fieldName3, string operatorType3, object value3)
        {
            List<PayType> paytypes = new List<PayType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // No parentheses are added, so SQL precedence decides the grouping: AND binds
                // tighter than OR, and "A OR B AND C" is evaluated as "A OR (B AND C)".
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }

        /// <summary>
        /// Equality filter followed by ORDER BY on the sortField member name, which SQL sorts
        /// ascending by default.
        /// </summary>
        public static List<PayType> SelectBy(PayTypeFields fieldName, object value, PayTypeFields sortField)
        {
            List<PayType> paytypes = new List<PayType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }


        /// <summary>
        /// Combines a caller-chosen operator, passed through CheckOperator, with ORDER BY on
        /// sortField.
        /// </summary>
        public static List<PayType> SelectBy(PayTypeFields fieldName, string operatorType, object value, PayTypeFields sortField)
        {
            List<PayType> paytypes = new List<PayType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    paytypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(paytypes);
        }

        
        /// <summary>
        /// Inserts Description and Deposit, lets the database assign ID, and writes that new ID
        /// back into the caller's object through the ref parameter.
        /// </summary>
        public static Boolean Insert(ref PayType paytype)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY returns the identity value generated in this same scope, and SET
                // copies it into the output parameter @ID within the same batch.
                String sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _Deposit + ") "
				+ "VALUES (@Description, @Deposit) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "Description", paytype.Description);
                AddParameter(cmd, "Deposit", paytype.Deposit);
				
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Keeps a handle on the output parameter so its value can be read after execution.
                IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
                // Output parameter values are filled in only once the command has run, so this
                // read must follow ExecuteNonQuery; unboxing to int throws if the value arrives as
                // DBNull.
                paytype.ID = (int)idParam.Value;
            }
            return (rowCnt > 0) ? true : false;
        }


        /// <summary>
        /// Overwrites Description and Deposit on the row with a matching ID; returns false when no
        /// row has that ID.
        /// </summary>
        public static Boolean Update(PayType paytype)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "UPDATE " + _tableName + " SET " + 
				_Description + "  =@Description, " + 
				_Deposit + "      =@Deposit" + 
				
				" WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", paytype.ID);
                AddParameter(cmd, "Description", paytype.Description);
                AddParameter(cmd, "Deposit", paytype.Deposit);
                
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
            }
            return (rowCnt > 0) ? true : false;
        }

        /// <summary>
        /// Only paytype.ID is used to find the row; the other properties play no part.
        /// </summary>
        public static Boolean Delete(PayType paytype)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", paytype.ID);
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
            }
            return (rowCnt > 0) ? true : false;
        }

        /// <summary>
        /// Removes every row; on a table that is already empty nothing is affected and the result
        /// is false.
        /// </summary>
        public static Boolean DeleteAll()
        {
            int rowCnt = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
            }
            return (rowCnt > 0) ? true : false;
        }

        
        
        /// <summary>
        /// Builds one PayType from the reader's current row; a column holding DBNull leaves its
        /// property as the new object set it.
        /// </summary>
        private static PayType ToObject(IDataReader reader)
        {
            PayType paytype = new PayType();
            // ID is read through its string form, so any column type whose text parses as an int
            // is accepted.
            paytype.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Description] != DBNull.Value)
            {
      			paytype.Description = reader[_Description].ToString();
            }

            if (reader[_Deposit] != DBNull.Value)
            {
      			// Boolean.Parse accepts only "True" or "False" text, ignoring case and surrounding
      			// whitespace, so any other string form of the column throws a FormatException.
      			paytype.Deposit = Boolean.Parse(reader[_Deposit].ToString());
            }
            
            return paytype;
        }

        /// <summary>
        /// Returns the object it is given, unchanged; SelectById and LoadObjects pass their results
        /// through here.
        /// </summary>
        private static PayType LoadObject(PayType paytype)
        {
            return paytype;
        }

        /// <summary>
        /// Copies the list into a new one by passing each item through LoadObject; the objects
        /// themselves are the same instances.
        /// </summary>
        private static List<PayType> LoadObjects(List<PayType> paytypes)
        {
            List<PayType> results = new List<PayType>();
            foreach (PayType paytype in paytypes)
            {
                results.Add(LoadObject(paytype));
            }
            return results;
        }
    }
}
