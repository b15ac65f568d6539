/*
 * Reads and writes rows of the PostCodes table as pcode objects holding Pcode, Locality and State
 * text. Each public method opens its own connection in a using block, builds SQL from the static
 * column-name fields, binds values with AddParameter and executes. Reads turn each row into an
 * object with ToObject, then copy the list through LoadObjects. The SelectBy overloads take one
 * condition, either equality or an operator passed through CheckOperator, and can sort by a second
 * field. Insert writes the generated ID back to the caller, and every write returns true when at
 * least one row is affected.
 */
using System;
using System.Data;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
namespace NorlaVio.DataAccessLayer
{
    public class pcodes : DataAccessObject
    {
        
        /// <summary>
        /// Table and column names used both to build the SQL and by ToObject to read columns, so
        /// they must match the PostCodes schema.
        /// </summary>
        private static string _tableName = "PostCodes";
        private static string _ID = "ID";
        private static string _Pcode = "Pcode";
        private static string _Locality = "Locality";
        private static string _State = "State";
        
        
        public static List<pcode> SelectAll()
        {
            List<pcode> pcodes = new List<pcode>();
            
            using (IDbConnection conn = DataConnection.Connection())
            {
                
                string sSQL = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                
                while (reader.Read())
                {
                    pcodes.Add(ToObject(reader));
                }
            }
            return LoadObjects(pcodes);
        }
        
        /// <summary>
        /// Fetches one row by primary key and returns null when no row with a positive ID is read.
        /// </summary>
        public static pcode SelectById(int id)
        {
            pcode pcode = new pcode();
			
            using (IDbConnection conn = DataConnection.Connection())
            {               
                string sSQL = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);               
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // Each row read replaces pcode, so if several rows matched, the last one read is
                // returned.
                while (reader.Read())
                {
                    pcode = ToObject(reader);
                }
            }
            
            // With no matching row, pcode is still the freshly constructed object, so the outcome
            // depends on the ID it was constructed with.
            if (pcode.ID >0)
            {
                return LoadObject(pcode);
            }
            else
            {
                return null;
            }
        }
		
        public static List<pcode> SelectBy(pcodeFields fieldName, object value)
        {
            List<pcode> pcodes = new List<pcode>();
			
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    pcodes.Add(ToObject(reader));
                }
            }
            return LoadObjects(pcodes);
        }
        
		
        public static List<pcode> SelectBy(pcodeFields fieldName, string operatorType, object value)
        {
            List<pcode> pcodes = new List<pcode>();
			
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    pcodes.Add(ToObject(reader));
                }
            }
            return LoadObjects(pcodes);
        }

        

        /// <summary>
        /// Equality filter sorted by the sortField member name, ascending by SQL default.
        /// </summary>
        public static List<pcode> SelectBy(pcodeFields fieldName, object value, pcodeFields sortField)
        {
            List<pcode> pcodes = new List<pcode>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    pcodes.Add(ToObject(reader));
                }
            }
            return LoadObjects(pcodes);
        }


        /// <summary>
        /// Operator filter through CheckOperator followed by ORDER BY on sortField.
        /// </summary>
        public static List<pcode> SelectBy(pcodeFields fieldName, string operatorType, object value, pcodeFields sortField)
        {
            List<pcode> pcodes = new List<pcode>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    pcodes.Add(ToObject(reader));
                }
            }
            return LoadObjects(pcodes);
        }

        
        /// <summary>
        /// Inserts the three text columns and writes the database-assigned ID back into the
        /// caller's object through the ref parameter.
        /// </summary>
        public static Boolean Insert(ref pcode pcode)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY reads the identity generated by this INSERT's scope, and SET
                // stores it in the output parameter @ID within the same batch.
                String sql = "INSERT INTO " + _tableName + " (" + _Pcode + ", " + _Locality + ", " + _State + ") "
				+ "VALUES (@Pcode, @Locality, @State) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "Pcode", pcode.Pcode);
                AddParameter(cmd, "Locality", pcode.Locality);
                AddParameter(cmd, "State", pcode.State);
				
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
                // The output value exists only after ExecuteNonQuery has run; unboxing to int
                // throws if it is DBNull.
                pcode.ID = (int)idParam.Value;
            }
            return (rowCnt > 0) ? true : false;
        }


        /// <summary>
        /// Overwrites Pcode, Locality and State on the row with a matching ID; false means no row
        /// had that ID.
        /// </summary>
        public static Boolean Update(pcode pcode)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = "UPDATE " + _tableName + " SET " + 
				_Pcode + "=@Pcode, " + 
				_Locality + "=@Locality, " + 
				_State + "=@State" + 
				
				" WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", pcode.ID);
                AddParameter(cmd, "Pcode", pcode.Pcode);
                AddParameter(cmd, "Locality", pcode.Locality);
                AddParameter(cmd, "State", pcode.State);
                
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
            }
            return (rowCnt > 0) ? true : false;
        }

        /// <summary>
        /// Only pcode.ID selects the row to delete; the other properties play no part.
        /// </summary>
        public static Boolean Delete(pcode pcode)
        {
            int rowCnt = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sSQL = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sSQL);
                AddParameter(cmd, "ID", pcode.ID);
                conn.Open();
                rowCnt = cmd.ExecuteNonQuery();
            }
            return (rowCnt > 0) ? true : false;
        }

        
        
        /// <summary>
        /// Builds one pcode from the current row; each text column is copied only when it is not
        /// DBNull, otherwise the property keeps the value the constructor gave it.
        /// </summary>
        private static pcode ToObject(IDataReader reader)
        {
            pcode pcode = new pcode();
            // ID is parsed from the column's string form, so the text must be a valid int or
            // int.Parse throws.
            pcode.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Pcode] != DBNull.Value)
            {
      			pcode.Pcode = reader[_Pcode].ToString();
            }
            if (reader[_Locality] != DBNull.Value)
            {
      			pcode.Locality = reader[_Locality].ToString();
            }
            if (reader[_State] != DBNull.Value)
            {
      			pcode.State = reader[_State].ToString();
            }
            
            return pcode;
        }

        private static pcode LoadObject(pcode pcode)
        {
            return pcode;
        }

        /// <summary>
        /// Returns a new list containing the same instances, each passed through LoadObject, which
        /// returns them unchanged.
        /// </summary>
        private static List<pcode> LoadObjects(List<pcode> pcodes)
        {
            List<pcode> results = new List<pcode>();
            foreach (pcode pcode in pcodes)
            {
                results.Add(LoadObject(pcode));
            }
            return results;
        }
    }
}
