/*
 * Maps rows of the CorrectiveActionType table to BusinessEntities.CorrectiveActionType objects and
 * back through the ADO.NET interfaces returned by DataConnection. Each public method opens its own
 * connection inside a using block, builds SQL from the static table and column names, binds values
 * with AddParameter and executes it. Read methods turn every row into an entity with ToObject and
 * pass the results through LoadObjects or LoadObject before returning. Write methods report
 * success as whether at least one row was affected. The static name fields are shared by every
 * query and by ToObject, so a column rename is made there once.
 */
namespace NorlaVio.DataAccessLayer
{
    using System.Collections.Generic;
    using System.Data;

    using NorlaVio.BusinessEntities;

    public class CorrectiveActionType : DataAccessObject
    {
        /// <summary>
        /// Table name spliced into every query in this class.
        /// </summary>
        private static string _tableName = "CorrectiveActionType";

        /// <summary>
        /// Column names used both in SQL text and as reader indexers in ToObject, so they must
        /// match the columns returned by SELECT *.
        /// </summary>
        private static string _ID = "ID";
        private static string _ActionCode = "ActionCode";
        private static string _Description = "Description";

        /// <summary>
        /// Reads every row with no filter and no ORDER BY, so the list order is whatever the
        /// database returns; an empty table gives an empty list, not null.
        /// </summary>
        public static List<BusinessEntities.CorrectiveActionType> SelectAll()
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                // The reader is drained before the using block ends and disposes the connection,
                // so all reading must stay inside this block.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        /// <summary>
        /// Looks up one row by primary key and returns null rather than an empty entity when
        /// nothing usable is found.
        /// </summary>
        public static BusinessEntities.CorrectiveActionType SelectById(int id)
        {
            var correctiveactiontype = new BusinessEntities.CorrectiveActionType();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row matched, each pass overwrites the previous entity, so only
                // the last row read is kept.
                while (reader.Read())
                {
                    correctiveactiontype = ToObject(reader);
                }
              
            }

            // When no row is read, the entity still has the ID its constructor gave it; any ID of
            // zero or less, whether from that or from a stored row, yields null.
            return correctiveactiontype.ID <= 0 ? null : LoadObject(correctiveactiontype);
        }

       

        /// <summary>
        /// Equality filter on one column. Concatenating the enum puts its member name into the SQL,
        /// so each member name must equal a column name; the value itself is bound as a parameter.
        /// </summary>
        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName, object value)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        /// <summary>
        /// Three conditions joined by joinOperand1 and joinOperand2 with no parentheses, so
        /// standard SQL precedence applies: passing "OR" then "AND" evaluates as A OR (B AND C),
        /// not (A OR B) AND C.
        /// </summary>
        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.CorrectiveActionTypeFields fieldName3, string operatorType3, object value3)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        /// <summary>
        /// Equality filter with a sort. ORDER BY gets the enum member name and no direction, so
        /// results come back ascending by that column.
        /// </summary>
        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName, object value, Constants.CorrectiveActionTypeFields sortField)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }

        /// <summary>
        /// Operator filter with a sort; combines the CheckOperator comparison with an ascending
        /// ORDER BY on sortField.
        /// </summary>
        public static List<BusinessEntities.CorrectiveActionType> SelectBy(Constants.CorrectiveActionTypeFields fieldName, string operatorType, object value, Constants.CorrectiveActionTypeFields sortField)
        {
            List<BusinessEntities.CorrectiveActionType> correctiveactiontypes = new List<BusinessEntities.CorrectiveActionType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    correctiveactiontypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(correctiveactiontypes);
        }
        
        
        /// <summary>
        /// Inserts ActionCode and Description, leaving ID to the database, then writes the
        /// generated identity back into the passed entity's ID.
        /// </summary>
        public static bool Insert(ref BusinessEntities.CorrectiveActionType correctiveactiontype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // SET @ID = SCOPE_IDENTITY() runs in the same batch as the INSERT, so it captures
                // the identity created by this statement rather than one from another scope.
                string query = "INSERT INTO " + _tableName + " (" +
                     _ActionCode + ", " +
                     _Description +
             ") VALUES (@ActionCode, @Description) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ActionCode", correctiveactiontype.ActionCode);
                AddParameter(cmd, "Description", correctiveactiontype.Description);
             
                // The output parameter must be added before execution so the batch has an @ID to
                // assign; it starts as null and is typed Int32.
                AddParameter(cmd, "ID", null, DbType.Int32,ParameterDirection.Output);
                // Keeps a reference to the output parameter so its value can be read after
                // ExecuteNonQuery returns.
                IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // The unboxing cast throws if the returned value is DBNull or not a boxed int, so
                // a failed or identity-less insert surfaces here as an exception.
                correctiveactiontype.ID = (int)parameter.Value;
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Overwrites ActionCode and Description of the row whose ID equals the entity's ID;
        /// returns false when no row has that ID.
        /// </summary>
        public static bool Update(BusinessEntities.CorrectiveActionType correctiveactiontype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
               string query = "UPDATE " + _tableName +
                    " SET " +
                    _ActionCode + "=@ActionCode, " +
                    _Description + "=@Description" +
                    " WHERE " + _ID + "=@ID";


                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", correctiveactiontype.ID);
                AddParameter(cmd, "ActionCode", correctiveactiontype.ActionCode);
                AddParameter(cmd, "Description", correctiveactiontype.Description);
              
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Removes the single row matching the entity's ID; only ID is read from the entity, and
        /// the result is false when no such row exists.
        /// </summary>
        public static bool Delete(BusinessEntities.CorrectiveActionType correctiveactiontype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", correctiveactiontype.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Deletes every row in the table without a filter; returns false when the table was
        /// already empty.
        /// </summary>
        public static bool DeleteAll()
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Builds an entity from the reader's current row. ID goes through ToString and int.Parse,
        /// so a DBNull ID becomes an empty string and throws FormatException; a DBNull ActionCode
        /// or Description leaves that property at the entity's default.
        /// </summary>
        private static BusinessEntities.CorrectiveActionType ToObject(IDataReader reader)
        {
            BusinessEntities.CorrectiveActionType correctiveactiontype = new BusinessEntities.CorrectiveActionType();

            correctiveactiontype.ID = int.Parse(reader[_ID].ToString());
            if (reader[_ActionCode] != System.DBNull.Value)
                correctiveactiontype.ActionCode = reader[_ActionCode].ToString();
            if (reader[_Description] != System.DBNull.Value)
                correctiveactiontype.Description = reader[_Description].ToString();
           
            return correctiveactiontype;
        }

        /// <summary>
        /// Returns its argument unchanged; SelectById and LoadObjects both route through it, so any
        /// per-entity post-processing added here reaches every read path.
        /// </summary>
        private static BusinessEntities.CorrectiveActionType LoadObject(BusinessEntities.CorrectiveActionType correctiveactiontype)
        {
            return correctiveactiontype;
        }

        /// <summary>
        /// Produces a new list holding the same instances in the same order as the input; an empty
        /// input yields an empty list.
        /// </summary>
        private static List<BusinessEntities.CorrectiveActionType> LoadObjects(List<BusinessEntities.CorrectiveActionType> correctiveactiontypes)
        {
            List<BusinessEntities.CorrectiveActionType> cs = new List<BusinessEntities.CorrectiveActionType>();
            foreach (BusinessEntities.CorrectiveActionType a in correctiveactiontypes)
            {
                cs.Add(LoadObject(a));
            }
            return cs;
        }
    }
}
