/*
 * Reads and writes rows of the IncidentStatus table as IncidentStatus objects through static
 * methods on a DataAccessObject subclass. Each method gets its own connection from DataConnection
 * inside a using block, builds a SQL string from the static table and column names, binds values
 * with AddParameter, opens the connection and executes the command. Read methods turn each row
 * into an object with ToObject, then pass the results through LoadObjects or LoadObject before
 * returning them. Write methods report success as more than zero affected rows, and Insert writes
 * the new identity back into the object it was given.
 */
#region NameSpaces


using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;

#endregion

namespace NorlaVio.DataAccessLayer
{
    public class IncidentStatuses : DataAccessObject
    {
        #region Private Static Variables
        /// <summary>
        /// The table name and the column-name fields below are joined directly into every SQL
        /// string and used as reader column keys in ToObject, so they must match the database
        /// schema exactly.
        /// </summary>
        private static string _tableName = "IncidentStatus";

        // Fields : Start

        private static string _ID = "ID";
        /// <summary>
        /// TypeCode, Description and IsActive are the only columns Insert and Update write; ID is
        /// only matched in WHERE clauses, bound as an output by Insert and read back by ToObject.
        /// </summary>
        private static string _TypeCode = "TypeCode";
        private static string _Description = "Description";
        private static string _IsActive = "IsActive";

        // Fields : End
        #endregion

        #region Select

        #region SelectAll method
        public static List<IncidentStatus> SelectAll()
        {
            // Rows are added in the order the server returns them, since no ORDER BY is used; an
            // empty table gives an empty list, not null.
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);
                // The connection is opened only after the command is built, and it closes when the
                // using block ends, so every row must be read inside the block.
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            // LoadObjects copies the rows into a new list after passing each one through
            // LoadObject.
            return LoadObjects(incidentstatuss);
        }

        #endregion

        #region SelectById method
        public static IncidentStatus SelectById(int id)
        {
            // A fresh object is created first so the ID check below has something to test when no
            // row matches.
            IncidentStatus incidentstatus = new IncidentStatus();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery); 
                // set parameters
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                // Each matching row overwrites the previous one, so if several rows shared an ID
                // the last one read would be returned.
                while (reader.Read())
                {
                    incidentstatus = ToObject(reader);                
                }
            }

            // Only an ID above zero counts as found; with no rows the freshly built object is
            // still held and null is returned, and a stored ID of zero or less is also reported as
            // not found.
            if (incidentstatus.ID > 0)
                return LoadObject(incidentstatus);
            else
                return null;
        }

        #endregion
        
        #region SelectBy method

        /// <summary>
        /// The enum member's name from ToString becomes the column name, so each
        /// IncidentStatusFields member must be spelled exactly like a column; only the value is
        /// sent as a parameter.
        /// </summary>
        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName, object value)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: fieldName TypeCode gives SELECT * FROM IncidentStatus WHERE TypeCode =
                // @value, with value bound to @value.
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);                
                
                // set parameters
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName, string operatorType, object value)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName1, string operatorType1, object value1, IncidentStatusFields fieldName2, string operatorType2, object value2)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        /// <summary>
        /// joinOperand is inserted as raw text between the two conditions, so the caller supplies
        /// AND or OR; unlike the comparison operators it does not pass through CheckOperator.
        /// </summary>
        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentStatusFields fieldName2, string operatorType2, object value2)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: joinOperand OR gives WHERE f1 op1 @value1 OR f2 op2 @value2; the extra
                // spaces around joinOperand do not change the SQL.
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        /// <summary>
        /// The three conditions are chained left to right with joinOperand1 and joinOperand2, and
        /// normal SQL precedence applies: A OR B AND C is evaluated as A OR (B AND C).
        /// </summary>
        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentStatusFields fieldName2, string operatorType2, object value2, string joinOperand2, IncidentStatusFields fieldName3, string operatorType3, object value3)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        /// <summary>
        /// Equality filter with rows ordered by the sortField column name; no direction is added,
        /// so SQL's default ascending order applies.
        /// </summary>
        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName, object value, IncidentStatusFields sortField)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        /// <summary>
        /// Combines the operator filter of the three-argument overload with the ORDER BY of the
        /// overload above.
        /// </summary>
        public static List<IncidentStatus> SelectBy(IncidentStatusFields fieldName, string operatorType, object value, IncidentStatusFields sortField)
        {
            List<IncidentStatus> incidentstatuss = new List<IncidentStatus>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidentstatuss.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidentstatuss);
        }

        #endregion

        #endregion



        // Insert, Update, Delete methods : Start
        #region Data Modification Methods
        
        #region Insert method
        
        public static Boolean Insert(ref IncidentStatus incidentstatus) 
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The INSERT and the SET of @ID run as one batch, so SCOPE_IDENTITY returns the
                // identity generated by this INSERT in this scope.
                string sqlQuery = "INSERT INTO " + _tableName + " (" + _TypeCode + ", " + _Description + ", " + _IsActive + ") VALUES (@TypeCode, @Description, @IsActive) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "TypeCode", incidentstatus.TypeCode);
                AddParameter(cmd, "Description", incidentstatus.Description);
                AddParameter(cmd, "IsActive", incidentstatus.IsActive);
                // ID is declared as an Int32 output parameter with no input value; the batch fills
                // it with the new key.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the output parameter is kept so its Value can be read after
                // execution; it is looked up by the name ID used in the line above.
                IDataParameter outParameter = (IDataParameter)cmd.Parameters["ID"];

                connection.Open();

                // Execute the command and get the number of records affected
                i = cmd.ExecuteNonQuery();

                // The new key is only available after ExecuteNonQuery has run, and it is written
                // into the object passed in, so callers can read ID once Insert returns.
                incidentstatus.ID = (int)outParameter.Value;
            }

            // Return the result
            return (i > 0);
        }

        #endregion

        #region Update method

        /// <summary>
        /// Overwrites all three data columns of the row whose ID matches; if no row has that ID
        /// nothing changes and the method returns false.
        /// </summary>
        public static Boolean Update(IncidentStatus incidentstatus)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "UPDATE " + _tableName + " SET " + _TypeCode + "=@TypeCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "ID", incidentstatus.ID);
                AddParameter(cmd, "TypeCode", incidentstatus.TypeCode);
                AddParameter(cmd, "Description", incidentstatus.Description);
                AddParameter(cmd, "IsActive", incidentstatus.IsActive);

                connection.Open();

                // Execute the command and get the number of records affected
                i = cmd.ExecuteNonQuery();
            }

            // Return the result
            return (i > 0);
        }

        #endregion

        #region Delete method

        /// <summary>
        /// Only the object's ID is used to pick the row; the other properties are ignored, and
        /// false is returned when no row has that ID.
        /// </summary>
        public static Boolean Delete(IncidentStatus incidentstatus)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "ID", incidentstatus.ID);

                connection.Open();

                // Execute the command and get the number of records affected
                i = cmd.ExecuteNonQuery();
            }

            // Return the result
            return (i > 0);
        }

        #endregion

        #region Delete All method

        /// <summary>
        /// Removes every row with no filter; it returns false when the table was already empty,
        /// because zero rows are affected.
        /// </summary>
        public static Boolean DeleteAll()
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                connection.Open();

                // Execute the command and get the number of records affected
                i = cmd.ExecuteNonQuery();
            }

            // Return the result
            return (i > 0);
        }

        #endregion
        #endregion

            // Insert, Update, Delete methods : End



            // Proc to Read records, and Load Objects : Start
        #region Private Methods / Functions

        private static IncidentStatus ToObject(IDataReader reader)
        {
            // Maps the row the reader is currently on to a new object, so Read must already have
            // returned true.
            IncidentStatus incidentstatus = new IncidentStatus();

            // ID is converted to text and then parsed rather than cast, and unlike the columns
            // below it has no DBNull check.
            incidentstatus.ID = int.Parse(reader[_ID].ToString());
            
            // Nullable columns are assigned only when they are not DBNull, so a NULL leaves the
            // property at the value a new object starts with.
            if(reader[_TypeCode] != DBNull.Value)
                incidentstatus.TypeCode = reader[_TypeCode].ToString();

            if(reader[_Description] != DBNull.Value)
                incidentstatus.Description = reader[_Description].ToString();

            // If the column comes back as a bool, its text is True or False, which Boolean.Parse
            // accepts.
            if(reader[_IsActive] != DBNull.Value)
                incidentstatus.IsActive = Boolean.Parse(reader[_IsActive].ToString());

            return incidentstatus;
        }

        /// <summary>
        /// Returns its argument unchanged; SelectById and every list method pass their results
        /// through it, so a change here affects all read paths.
        /// </summary>
        private static IncidentStatus LoadObject(IncidentStatus incidentstatus)
        {
            return incidentstatus;
        }

        private static List<IncidentStatus> LoadObjects(List<IncidentStatus> incidentstatuss)
        {
            // Builds a new list instead of returning the input, keeping the element order of
            // incidentstatuss.
            List<IncidentStatus> newIncidentStatuss = new List<IncidentStatus>();

            foreach (IncidentStatus incidentstatus in incidentstatuss)
            {
                newIncidentStatuss.Add(LoadObject(incidentstatus));
            }
            return newIncidentStatuss;
        }
        #endregion
        // Proc to Read records, and Load Objects : End

    }
}
