/*
 * Reads and writes rows of the IncidentType table as IncidentType objects through static methods
 * on a DataAccessObject subclass. Each method gets its own connection from DataConnection inside a
 * using block, builds SQL from the static table and column names, binds values with AddParameter
 * and executes it. Every row read is mapped by ToObject and then passed through LoadObjects or
 * LoadObject. Insert, Update, Delete and DeleteAll return true only when at least one row was
 * affected, and Insert copies the generated identity into the object it was given.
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
    public class IncidentTypes : DataAccessObject
    {
        #region Private Static Variables
        /// <summary>
        /// These names are joined directly into each SQL string and used as reader keys in
        /// ToObject, so they must match the table's actual columns.
        /// </summary>
        private static string _tableName = "IncidentType";

        // Fields : Start

        private static string _ID = "ID";
        /// <summary>
        /// Description and IsActive are the only columns written by Insert and Update; ID is the
        /// key used in WHERE clauses and filled from the identity on insert.
        /// </summary>
        private static string _Description = "Description";
        private static string _IsActive = "IsActive";

        // Fields : End
        #endregion

        #region Select

        #region SelectAll method
        public static List<IncidentType> SelectAll()
        {
            // No ORDER BY is used, so rows come back in whatever order the server returns them; an
            // empty table gives an empty list.
            List<IncidentType> incidenttypes = new List<IncidentType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);
                // The connection is opened only after the command is built and closes at the end
                // of the using block, so reading must finish inside it.
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidenttypes.Add(ToObject(reader));
                }
            }

            // The rows are copied into a new list by LoadObjects, with each one passed through
            // LoadObject.
            return LoadObjects(incidenttypes);
        }

        #endregion

        #region SelectById method
        public static IncidentType SelectById(int id)
        {
            // The placeholder object lets the ID check below tell whether any row was read.
            IncidentType incidenttype = new IncidentType();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery); 
                // set parameters
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                // A later matching row replaces an earlier one, so with duplicate IDs the last row
                // read would be returned.
                while (reader.Read())
                {
                    incidenttype = ToObject(reader);                
                }
            }

            // Only an ID greater than zero counts as found; otherwise, including when no row was
            // read, the method returns null.
            if (incidenttype.ID > 0)
                return LoadObject(incidenttype);
            else
                return null;
        }

        #endregion
        
        #region SelectBy method

        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName, object value)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: fieldName Description gives SELECT * FROM IncidentType WHERE
                // Description = @value.
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);                
                
                // set parameters
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName, string operatorType, object value)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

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
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        /// <summary>
        /// Both conditions are always joined with AND, each with its own operator and its own
        /// parameter.
        /// </summary>
        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName1, string operatorType1, object value1, IncidentTypeFields fieldName2, string operatorType2, object value2)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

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
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        /// <summary>
        /// joinOperand goes into the SQL as raw text between the two conditions and does not pass
        /// through CheckOperator, so the caller chooses AND or OR.
        /// </summary>
        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentTypeFields fieldName2, string operatorType2, object value2)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: joinOperand OR gives WHERE f1 op1 @value1 OR f2 op2 @value2; the extra
                // spaces do not change the meaning.
                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        /// <summary>
        /// Three conditions are chained left to right; SQL evaluates AND before OR, so A OR B AND C
        /// means A OR (B AND C).
        /// </summary>
        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, IncidentTypeFields fieldName3, string operatorType3, object value3)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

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
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        /// <summary>
        /// Equality filter sorted by the sortField column, ascending by SQL default because no
        /// direction is given.
        /// </summary>
        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName, object value, IncidentTypeFields sortField)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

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
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        /// <summary>
        /// Combines the operator filter of the three-argument overload with ORDER BY sortField.
        /// </summary>
        public static List<IncidentType> SelectBy(IncidentTypeFields fieldName, string operatorType, object value, IncidentTypeFields sortField)
        {
            List<IncidentType> incidenttypes = new List<IncidentType>();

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
                    incidenttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(incidenttypes);
        }

        #endregion

        #endregion



        // Insert, Update, Delete methods : Start
        #region Data Modification Methods
        
        #region Insert method
        
        public static Boolean Insert(ref IncidentType incidenttype) 
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The INSERT and the SET of @ID run as one batch, so SCOPE_IDENTITY gives the
                // identity generated by this INSERT in this scope.
                string sqlQuery = "INSERT INTO " + _tableName + " (" + _Description + ", " + _IsActive + ") VALUES (@Description, @IsActive) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "Description", incidenttype.Description);
                AddParameter(cmd, "IsActive", incidenttype.IsActive);
                // ID is an Int32 output parameter with no input value; the batch fills it with the
                // new key.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The output parameter is kept by reference so its Value can be read after
                // execution; it is found by the name ID registered just above.
                IDataParameter outParameter = (IDataParameter)cmd.Parameters["ID"];

                connection.Open();

                // Execute the command and get the number of records affected
                i = cmd.ExecuteNonQuery();

                // The key can only be read after ExecuteNonQuery, and it is copied into the object
                // passed in so the caller can see the new ID.
                incidenttype.ID = (int)outParameter.Value;
            }

            // Return the result
            return (i > 0);
        }

        #endregion

        #region Update method

        /// <summary>
        /// Replaces Description and IsActive of the row whose ID matches; a non-matching ID updates
        /// nothing and returns false.
        /// </summary>
        public static Boolean Update(IncidentType incidenttype)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _IsActive + "=@IsActive WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "ID", incidenttype.ID);
                AddParameter(cmd, "Description", incidenttype.Description);
                AddParameter(cmd, "IsActive", incidenttype.IsActive);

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
        /// Only ID selects the row to remove; the other properties are ignored, and false means no
        /// row had that ID.
        /// </summary>
        public static Boolean Delete(IncidentType incidenttype)
        {
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // set parameters
                AddParameter(cmd, "ID", incidenttype.ID);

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
        /// Deletes every row with no filter; on an already empty table zero rows are affected and
        /// false is returned.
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

        private static IncidentType ToObject(IDataReader reader)
        {
            // Builds an object from the reader's current row, so the caller must already have
            // advanced the reader with Read.
            IncidentType incidenttype = new IncidentType();

            // ID is converted to text and parsed, with no DBNull check, unlike the optional
            // columns below.
            incidenttype.ID = int.Parse(reader[_ID].ToString());
            
            // NULL columns are skipped, leaving the property at the value a new object starts
            // with.
            if(reader[_Description] != DBNull.Value)
                incidenttype.Description = reader[_Description].ToString();

            // When the column comes back as a bool its text is True or False, which Boolean.Parse
            // accepts.
            if(reader[_IsActive] != DBNull.Value)
                incidenttype.IsActive = Boolean.Parse(reader[_IsActive].ToString());

            return incidenttype;
        }

        /// <summary>
        /// Returns the object unchanged; SelectById and all list methods pass their results through
        /// it, so any change here reaches every read.
        /// </summary>
        private static IncidentType LoadObject(IncidentType incidenttype)
        {
            return incidenttype;
        }

        private static List<IncidentType> LoadObjects(List<IncidentType> incidenttypes)
        {
            // A new list is returned instead of the input, with elements in the same order as
            // incidenttypes.
            List<IncidentType> newIncidentTypes = new List<IncidentType>();

            foreach (IncidentType incidenttype in incidenttypes)
            {
                newIncidentTypes.Add(LoadObject(incidenttype));
            }
            return newIncidentTypes;
        }
        #endregion
        // Proc to Read records, and Load Objects : End

    }
}
