/*
 * Maps the DamageType table, with its StatusCode, Description and IsActive columns, to DamageType
 * entities and back. Public methods each open their own connection via DataConnection in a using
 * block, compose SQL from the static name fields and enum member names, bind any values with
 * AddParameter, and then either execute a non-query or read rows. Rows are turned into entities by
 * ToObject while the connection is still open, and afterwards LoadObjects or LoadObject hands them
 * back. Inserts return the new identity through a ref argument, and every write reports success as
 * one or more rows affected.
 */
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static-only data access for DamageType; AddParameter and CheckOperator are called
    /// unqualified and come from the DataAccessObject base class.
    /// </summary>
    public class DamageTypes : DataAccessObject
    {
        /// <summary>
        /// These strings serve both as SQL identifiers and as reader column keys, so renaming a
        /// column means changing the matching field here.
        /// </summary>
        private static string _tableName = "DamageType";
        private static string _ID = "ID";
        private static string _StatusCode = "StatusCode";
        private static string _Description = "Description";
        private static string _IsActive = "IsActive";
        /// <summary>
        /// Full table read; no rows gives an empty list rather than null.
        /// </summary>
        public static List<DamageType> SelectAll()
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                // The connection is opened only after the command exists and is closed when the
                // using block disposes it.
                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                // Each Read advances one row, and all rows are materialized before the block
                // closes the connection.
                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        /// <summary>
        /// Single-row lookup by key; null means no row with that ID was read.
        /// </summary>
        public static DamageType SelectById(int id)
        {
            DamageType returnObject = new DamageType();
            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "ID", id);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                // With duplicate matches, the last row read is kept.
                while (reader.Read())
                {
                    returnObject = ToObject(reader);
                }
            }

            // The default-constructed entity left over when nothing was read fails this test and
            // becomes null; any row with an ID of 0 or below is treated the same way.
            if (returnObject.ID > 0)
                return LoadObject(returnObject);
            else
                return null;

        }

        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName, object value)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();
            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value", value);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName, string operatorType, object value)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();
            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value", value);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName1, string operatorType1, object value1, Constants.DamageTypeFields fieldName2, string operatorType2, object value2)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        /// <summary>
        /// joinOperand is copied unchanged into the WHERE clause between the two conditions, so it
        /// decides whether both must hold (AND) or either one (OR).
        /// </summary>
        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.DamageTypeFields fieldName2, string operatorType2, object value2)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        /// <summary>
        /// Three conditions chained without parentheses; with joinOperand1 "AND" and joinOperand2
        /// "OR", SQL reads it as (A AND B) OR C, because AND is evaluated before OR.
        /// </summary>
        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.DamageTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.DamageTypeFields fieldName3, string operatorType3, object value3)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        /// <summary>
        /// Equality filter sorted by sortField's member name in ascending order, the SQL default
        /// when no direction is given.
        /// </summary>
        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName, object value, Constants.DamageTypeFields sortField)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();
            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value", value);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }

        /// <summary>
        /// Combines the operator filter with an ascending ORDER BY on sortField.
        /// </summary>
        public static List<DamageType> SelectBy(Constants.DamageTypeFields fieldName, string operatorType, object value, Constants.DamageTypeFields sortField)
        {

            List<DamageType> tempDamageTypes = new List<DamageType>();
            using (IDbConnection connection = DataConnection.Connection())
            {

                string sqlQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "@value", value);

                connection.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    tempDamageTypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(tempDamageTypes);
        }


        /// <summary>
        /// Inserts StatusCode, Description and IsActive; the caller's object receives the generated
        /// ID through the ref argument.
        /// </summary>
        public static bool Insert(ref DamageType damagetype)
        {
            int rowCount = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // After the INSERT, SCOPE_IDENTITY() returns the identity value generated in this
                // batch's scope on SQL Server and stores it in the @ID output parameter.
                string sqlQuery = "INSERT INTO " + _tableName + " (" + _StatusCode + ", " + _Description + ", " + _IsActive + ") VALUES (@StatusCode, @Description, @IsActive) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "StatusCode", damagetype.StatusCode);
                AddParameter(cmd, "Description", damagetype.Description);
                AddParameter(cmd, "IsActive", damagetype.IsActive);
                // Output-only Int32 parameter with a null input; its value is set by the server.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);


                // Keeping this reference lets the ID be read after ExecuteNonQuery without looking
                // the parameter up again.
                IDataParameter idParameter = (IDataParameter)cmd.Parameters["ID"];

                connection.Open();

                // The returned count comes from the INSERT and is 1 when the row was added.
                rowCount = cmd.ExecuteNonQuery();

                // Read only after execution, since the output value is set once the batch has run;
                // the cast expects an int there.
                damagetype.ID = (int)idParameter.Value;
            }

            return rowCount > 0;
        }

        /// <summary>
        /// Writes all three non-key columns of the row matching ID; returns false when no such row
        /// exists.
        /// </summary>
        public static bool Update(DamageType damagetype)
        {
            int rowCount = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "UPDATE " + _tableName + " SET " + _StatusCode + "=@StatusCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "ID", damagetype.ID);
                AddParameter(cmd, "StatusCode", damagetype.StatusCode);
                AddParameter(cmd, "Description", damagetype.Description);
                AddParameter(cmd, "IsActive", damagetype.IsActive);


                connection.Open();

                rowCount = cmd.ExecuteNonQuery();

            }

            return rowCount > 0;
        }

        /// <summary>
        /// Removes one row by ID; StatusCode, Description and IsActive play no part.
        /// </summary>
        public static bool Delete(DamageType damagetype)
        {
            int rowCount = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                AddParameter(cmd, "ID", damagetype.ID);

                connection.Open(); //Open the connection to the database

                rowCount = cmd.ExecuteNonQuery();
            }

            // Deleting the same entity again returns false the second time.
            return rowCount > 0;
        }

        /// <summary>
        /// Clears the table with no WHERE clause.
        /// </summary>
        public static bool DeleteAll()
        {
            int rowCount = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlQuery = "DELETE FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(connection, sqlQuery);

                connection.Open(); //Open the connection to the database

                rowCount = cmd.ExecuteNonQuery();
            }

            // False for an empty table, not only on failure.
            return rowCount > 0;
        }


        /// <summary>
        /// Builds an entity from the current reader row. ID goes through ToString and int.Parse
        /// with no DBNull check, so a key of 7 becomes "7" and then 7, and every row needs a
        /// non-null ID.
        /// </summary>
        private static DamageType ToObject(IDataReader reader)
        {
            DamageType returnObject = new DamageType();

            returnObject.ID = int.Parse(reader[_ID].ToString());
            // Nullable columns are checked against DBNull; a NULL leaves the property as the
            // constructor set it.
            if (reader[_StatusCode] != System.DBNull.Value)
            {
                returnObject.StatusCode = reader[_StatusCode].ToString();
            }

            if (reader[_Description] != System.DBNull.Value)
            {
                returnObject.Description = reader[_Description].ToString();
            }

            if (reader[_IsActive] != System.DBNull.Value)
            {
                // The column's string form must be "True" or "False" for bool.Parse to accept it,
                // which is how a bit read as a boolean prints.
                returnObject.IsActive = bool.Parse(reader[_IsActive].ToString());
            }

            return returnObject;
        }

        /// <summary>
        /// Hands back the same instance it is given.
        /// </summary>
        private static DamageType LoadObject(DamageType damagetype)
        {
            return damagetype;
        }

        /// <summary>
        /// Produces a new list with the same instances in the same order; an empty input gives an
        /// empty output.
        /// </summary>
        private static List<DamageType> LoadObjects(List<DamageType> damagetypes)
        {
            List<DamageType> returnObjects = new List<DamageType>();

            foreach (DamageType damagetype in damagetypes)
            {
                returnObjects.Add(LoadObject(damagetype));
            }

            return returnObjects;
        }

    }
}
