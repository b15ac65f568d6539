using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// BudgetForecast de acceso a los datos.
    /// </summary>
    public class BudgetForecasts : DataAccessObject
    {
        #region Properties
        #region Field references

        /// <summary>
        /// All statements in this class are built against this table name.
        /// </summary>
        private static string _tableName = "BudgetForecast";
        //FIELDS
        private static string _ID = "ID";
        private static string _BudgetYear = "BudgetYear";
        private static string _DateCommenced = "DateCommenced";
        private static string _Activity = "Activity";
        private static string _Department = "Department";
        private static string _BudgetItem = "BudgetItem";
        private static string _OpeningBalance = "OpeningBalance";
        private static string _January = "January";
        private static string _February = "February";
        private static string _March = "March";
        private static string _April = "April";
        private static string _May = "May";
        private static string _June = "June";
        private static string _July = "July";
        private static string _August = "August";
        private static string _September = "September";
        private static string _October = "October";
        private static string _November = "November";
        private static string _December = "December";
        private static string _YearTotal = "YearTotal";

        #endregion
        #endregion

        #region Methods

        /// <summary>
        /// Select All records from the BudgetForecast table
        /// </summary>
        /// <returns>List of budgetforecasts</returns>
        public static List<BudgetForecast> SelectAll()
        {
            // Stays empty when the table has no rows, so the caller gets an empty list, never
            // null.
            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();


            using (IDbConnection connection = DataConnection.Connection())
            {
                // Reads every column and every row, with no filter or ordering.
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sql);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            // Every record passes through LoadObject before being returned.
            return LoadObjects(budgetforecasts);
        }

        /// <summary>
        /// Select a single record from BudgetForecast by its ID
        /// </summary>
        /// <param name="id">The identity of the Budget Forecast you want to get</param>
        /// <returns>A single Budget Forecast</returns>
        public static BudgetForecast SelectById(int id)
        {
            BudgetForecast budgetforecast = new BudgetForecast();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The table and column names are fixed fields; only the ID is sent as a parameter.
                string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);

                // Open the connection and execute the Data Reader
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // If several rows share the ID, each one overwrites the last, so the final row
                // read is returned.
                while (reader.Read())
                {
                    budgetforecast = ToObject(reader);
                }

            }
            // A record is treated as found only when its ID is positive. Otherwise the caller
            // receives null, not an empty object.
            if (budgetforecast.ID > 0)
            {
                return LoadObject(budgetforecast);
            }
            return null;
        }

        /// <summary>
        /// Method to select by any of the BudgetForecast fields - Use this method if the value is to be tested equal to the field
        /// </summary>
        /// <param name="fieldName">The name of the BudgetForecast field to select by</param>
        /// <param name="value">The value to test against</param>
        /// <returns>A list of budgetforecasts</returns>
        public static List<BudgetForecast> SelectBy(Constants.BudgetForecastFields fieldName, object value)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name is used as the column name. Each BudgetForecastFields
                // member must therefore spell a real column of the table exactly.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetforecasts);
        }
        /// <summary>
        /// Method to select by any of the BudgetForecast fields - Use this overload if the operation to test against the field is other than equality
        /// </summary>
        /// <param name="fieldName">The name of the BudgetForecast field to select by</param>
        /// <param name="operatorType">The operator type to use in the Where clause, i.e. "<" "OR IN" etc.</param>
        /// <param name="value">The value to test against</param>
        /// <returns>A list of budgetforecasts</returns>
        public static List<BudgetForecast> SelectBy(Constants.BudgetForecastFields fieldName, string operatorType, object value)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is placed as-is between the column and @value. It must be an
                // operator that takes a single right-hand value, such as "<" or "<>".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetforecasts);
        }

        /// <summary>
        /// Method to select by any two of the BudgetForecast fields - Use this method if the value is to be tested equal to the field
        /// </summary>
        /// <param name="fieldName1">The name of the BudgetForecast field to select by</param>
        /// <param name="value1">The value to test against for the first field</param>
        /// <param name="fieldName2">The name of the BudgetForecast field to select by</param>
        /// <param name="value2">The value to test against for the second field</param>
        /// <returns>A list of budgetforecasts</returns>
        public static List<BudgetForecast> SelectBy(Constants.BudgetForecastFields fieldName1, object value1, Constants.BudgetForecastFields fieldName2, object value2)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions must hold. A record matching only one field is not returned.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetforecasts);
        }

        /// <summary>
        /// Method to select by any of the BudgetForecast fields - Use this method if the value is to be tested equal to the field
        /// </summary>
        /// <param name="fieldName">The name of the BudgetForecast field to select by</param>
        /// <param name="value">The value to test against</param>
        /// <param name="sortField">The name of the BudgetForecast field to sort by</param>
        /// <returns>A list of budgetforecasts</returns>
        public static List<BudgetForecast> SelectBy(Constants.BudgetForecastFields fieldName, object value, Constants.BudgetForecastFields sortField)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the ORDER BY makes the list order dependable; the other selects return rows
                // in whatever order the database yields them.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetforecasts);
        }
        /// <summary>
        /// Method to select by any of the BudgetForecast fields - Use this overload if the operation to test against the field is other than equality
        /// </summary>
        /// <param name="fieldName">The name of the BudgetForecast field to select by</param>
        /// <param name="operatorType">The operator type to use in the Where clause, i.e. "<" "OR IN" etc.</param>
        /// <param name="value">The value to test against</param>
        /// <param name="sortField">The name of the BudgetForecast field to sort by</param>
        /// <returns>A list of budgetforecasts</returns>
        public static List<BudgetForecast> SelectBy(Constants.BudgetForecastFields fieldName, string operatorType, object value, Constants.BudgetForecastFields sortField)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Same as the operator overload above, with rows ordered by sortField. The sort
                // direction is the database default, which is ascending.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetforecasts);
        }
        /// <summary>
        /// Returns a single aggregated figure for one column, taken over the rows where rowName
        /// equals value.
        /// </summary>
        public static Decimal GetTotal(string operatorType, Constants.BudgetForecastFields fieldName, Constants.BudgetForecastFields rowName, object value)
        {
            decimal total = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The caller supplies everything that comes before the column name, aggregate
                // included. The statement is built as operatorType, a space, the column named by
                // fieldName, then FROM and the WHERE test on rowName. operatorType must therefore
                // be text that, followed by a bare column name, still forms a complete SELECT.
                string sql = operatorType + " " + fieldName.ToString() + " FROM " + _tableName + " WHERE " + rowName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                // ExecuteScalar gives null when no row comes back, and Convert.ToDecimal turns
                // null into 0. A database NULL arrives as DBNull instead, for example from an
                // aggregate over no matching rows. Convert.ToDecimal does not map DBNull to 0; it
                // throws InvalidCastException.
                object scalar = command.ExecuteScalar();
                total = scalar == DBNull.Value ? 0 : Convert.ToDecimal(scalar);
            }
            return total;
        }
        /// <summary>
        /// Returns the rows whose fieldName equals value, each with all of its month columns.
        /// </summary>
        public static List<BudgetForecast> GetTotals(Constants.BudgetForecastFields fieldName, object value)
        {

            List<BudgetForecast> budgetforecasts = new List<BudgetForecast>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // Each month is read from its own column; the filter column is no month.
                    budgetforecasts.Add(ToObject(reader));
                }
            }
            // These objects are returned directly and are not passed through LoadObjects.
            return budgetforecasts;
        }

        /// <summary>
        /// Method to insert a record into the BudgetForecast table
        /// </summary>
        /// <param name="budgetforecast">The BudgetForecast object to be inserted as a record</param>
        /// <returns>true on sucess, false on failure</returns>
        public static bool Insert(ref BudgetForecast budgetforecast)
        {
            // Stays 0 unless ExecuteNonQuery completes, so any path that skips the execute returns
            // false.
            Int32 result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL string
                string sql = "INSERT INTO " + _tableName + " (" +
                    _BudgetYear + ", " +
                    _DateCommenced + ", " +
                    _Activity + ", " +
                    _Department + ", " +
                    _BudgetItem + ", " +
                    _OpeningBalance + ", " +
                    _January + ", " +
                    _February + ", " +
                    _March + ", " +
                    _April + ", " +
                    _May + ", " +
                    _June + ", " +
                    _July + ", " +
                    _August + ", " +
                    _September + ", " +
                    _October + ", " +
                    _November + ", " +
                    _December + ", " +
                    _YearTotal + 
                    ") VALUES (@BudgetYear, @DateCommenced, @Activity, @Department, @BudgetItem, @OpeningBalance, @January, @February, @March, @April, @May, @June, @July, @August, @September, @October, @November, @December, @YearTotal) SET @ID = SCOPE_IDENTITY();";

                // Prepare the command used to insert
                IDbCommand command = DataConnection.Command(connection, sql);
                // Set the value for the parameters in the sql string

                AddParameter(command, "BudgetYear", budgetforecast.BudgetYear);
                // Each parameter name matches a placeholder in the VALUES list.
                AddParameter(command, "DateCommenced", budgetforecast.DateCommenced);
                AddParameter(command, "Activity", budgetforecast.Activity);
                AddParameter(command, "Department", budgetforecast.Department);
                AddParameter(command, "BudgetItem", budgetforecast.BudgetItem);
                AddParameter(command, "OpeningBalance", budgetforecast.OpeningBalance);
                AddParameter(command, "January", budgetforecast.January);
                AddParameter(command, "February", budgetforecast.February);
                AddParameter(command, "March", budgetforecast.March);
                AddParameter(command, "April", budgetforecast.April);
                AddParameter(command, "May", budgetforecast.May);
                AddParameter(command, "June", budgetforecast.June);
                AddParameter(command, "July", budgetforecast.July);
                AddParameter(command, "August", budgetforecast.August);
                AddParameter(command, "September", budgetforecast.September);
                AddParameter(command, "October", budgetforecast.October);
                AddParameter(command, "November", budgetforecast.November);
                AddParameter(command, "December", budgetforecast.December);
                AddParameter(command, "YearTotal", budgetforecast.YearTotal);
                // This output parameter receives SCOPE_IDENTITY() from the same batch. That is the
                // identity created by this INSERT, not one created by a trigger or another
                // session.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // Kept so the value written by the batch can be read after ExecuteNonQuery.
                IDataParameter outputParameter = (IDataParameter)command.Parameters["ID"];

                // Open the connection and execute the insert
                connection.Open();
                // Counts the rows affected by the INSERT. Exactly one is expected, so true means a
                // row was written.
                result = command.ExecuteNonQuery();

                // Set the ID of the BudgetForecast
                budgetforecast.ID = (Int32)outputParameter.Value;
            }
            // If greater that 0 return true
            return result > 0;
        }

        /// <summary>
        /// Update a record in the BudgetForecast table
        /// </summary>
        /// <param name="budgetforecast">The Budget Forecast object to update</param>
        /// <returns>true on sucess, false on failure</returns>
        public static bool Update(BudgetForecast budgetforecast)
        {
            Int32 result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL string
                string sql =
                    "UPDATE " + _tableName + " SET " +
                    _BudgetYear + "=@BudgetYear, " +
                    _DateCommenced + "=@DateCommenced, " +
                    _Activity + "=@Activity, " +
                    _Department + "=@Department, " +
                    _BudgetItem + "=@BudgetItem, " +
                    _OpeningBalance + "=@OpeningBalance, " +
                    _January + "=@January, " +
                    _February + "=@February, " +
                    _March + "=@March, " +
                    _April + "=@April, " +
                    _May + "=@May, " +
                    _June + "=@June, " +
                    _July + "=@July, " +
                    _August + "=@August, " +
                    _September + "=@September, " +
                    _October + "=@October, " +
                    _November + "=@November, " +
                    _YearTotal + "=@YearTotal, " +
                    _December + "=@December WHERE " +
                    _ID + "=@ID";

                // Create the command used to update
                IDbCommand command = DataConnection.Command(connection, sql);
                // Set the parameter values
                AddParameter(command, "ID", budgetforecast.ID);
                // Every column is overwritten. Any property left at its default on the object
                // replaces the stored value.
                AddParameter(command, "BudgetYear", budgetforecast.BudgetYear);
                AddParameter(command, "DateCommenced", budgetforecast.DateCommenced);
                AddParameter(command, "Activity", budgetforecast.Activity);
                AddParameter(command, "Department", budgetforecast.Department);
                AddParameter(command, "BudgetItem", budgetforecast.BudgetItem);
                AddParameter(command, "OpeningBalance", budgetforecast.OpeningBalance);
                AddParameter(command, "January", budgetforecast.January);
                AddParameter(command, "February", budgetforecast.February);
                AddParameter(command, "March", budgetforecast.March);
                AddParameter(command, "April", budgetforecast.April);
                AddParameter(command, "May", budgetforecast.May);
                AddParameter(command, "June", budgetforecast.June);
                AddParameter(command, "July", budgetforecast.July);
                AddParameter(command, "August", budgetforecast.August);
                AddParameter(command, "September", budgetforecast.September);
                AddParameter(command, "October", budgetforecast.October);
                AddParameter(command, "November", budgetforecast.November);
                AddParameter(command, "December", budgetforecast.December);
                AddParameter(command, "YearTotal", budgetforecast.YearTotal);

                // Open the connection and execute the update
                connection.Open();
                // Returns 0 when no row has this ID, so an update of a missing record returns
                // false rather than throwing.
                result = command.ExecuteNonQuery();
            }
            // If greater that 0 return true
            return result > 0;
        }

        /// <summary>
        /// This method deletes a BudgetForecast from the database.
        /// </summary>
        /// <param name="budgetforecast">The BudgetForecast object to delete from the database</param>
        /// <returns>True on success, false on failure</returns>
        public static bool Delete(BudgetForecast budgetforecast)
        {
            Int32 result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Building the SQL string to use to delete the BudgetForecast
                string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                // Create the command used to delete a BudgetForecast
                IDbCommand command = DataConnection.Command(connection, sql);
                // Set the @ID value in the sql string
                AddParameter(command, "ID", budgetforecast.ID);

                // Open the connection and execute the delete
                connection.Open();
                // 0 when no row with this ID exists, giving false. Only the ID of the passed
                // object is read.
                result = command.ExecuteNonQuery();

            }
            // If greater that 0 return true
            return result > 0;
        }
        #endregion

        #region Private Methods

        /// <summary>
        /// Helper method which is used by the select methods.
        /// This method takes the results from the database and populates a BudgetForecast object with the data
        /// </summary>
        /// <param name="reader">The IDataReader object returned from the database</param>
        /// <returns>The populated BudgetForecast object</returns>
        private static BudgetForecast ToObject(IDataReader reader)
        {
            BudgetForecast budgetforecast = new BudgetForecast();

            // ID is read with no DBNull check. A NULL ID gives an empty string, and Int32.Parse
            // throws FormatException on it.
            budgetforecast.ID = Int32.Parse(reader[_ID].ToString());
            // Columns holding NULL are skipped, so the property keeps the value BudgetForecast
            // starts with.
            if (reader[_BudgetYear] != DBNull.Value)
            {
                budgetforecast.BudgetYear = Int32.Parse(reader[_BudgetYear].ToString());
            }
            if (reader[_DateCommenced] != DBNull.Value)
            {
                // The value goes through a string and back. Both directions use the current
                // culture, so the ToString output must be readable by DateTime.Parse under that
                // same culture.
                budgetforecast.DateCommenced = DateTime.Parse(reader[_DateCommenced].ToString());
            }
            if (reader[_Activity] != DBNull.Value)
            {
                budgetforecast.Activity = reader[_Activity].ToString();
            }
            if (reader[_Department] != DBNull.Value)
            {
                budgetforecast.Department = Int32.Parse(reader[_Department].ToString());
            }
            if (reader[_BudgetItem] != DBNull.Value)
            {
                budgetforecast.BudgetItem = reader[_BudgetItem].ToString();
            }
            if (reader[_OpeningBalance] != DBNull.Value)
            {
                // Decimal.Parse of the string form also follows the current culture's decimal
                // separator.
                budgetforecast.OpeningBalance = Decimal.Parse(reader[_OpeningBalance].ToString());
            }
            if (reader[_January] != DBNull.Value)
            {
                budgetforecast.January = Decimal.Parse(reader[_January].ToString());
            }
            if (reader[_February] != DBNull.Value)
            {
                budgetforecast.February = Decimal.Parse(reader[_February].ToString());
            }
            if (reader[_March] != DBNull.Value)
            {
                budgetforecast.March = Decimal.Parse(reader[_March].ToString());
            }
            if (reader[_April] != DBNull.Value)
            {
                budgetforecast.April = Decimal.Parse(reader[_April].ToString());
            }
            if (reader[_May] != DBNull.Value)
            {
                budgetforecast.May = Decimal.Parse(reader[_May].ToString());
            }
            if (reader[_June] != DBNull.Value)
            {
                budgetforecast.June = Decimal.Parse(reader[_June].ToString());
            }
            if (reader[_July] != DBNull.Value)
            {
                budgetforecast.July = Decimal.Parse(reader[_July].ToString());
            }
            if (reader[_August] != DBNull.Value)
            {
                budgetforecast.August = Decimal.Parse(reader[_August].ToString());
            }
            if (reader[_September] != DBNull.Value)
            {
                budgetforecast.September = Decimal.Parse(reader[_September].ToString());
            }
            if (reader[_October] != DBNull.Value)
            {
                budgetforecast.October = Decimal.Parse(reader[_October].ToString());
            }
            if (reader[_November] != DBNull.Value)
            {
                budgetforecast.November = Decimal.Parse(reader[_November].ToString());
            }
            if (reader[_December] != DBNull.Value)
            {
                budgetforecast.December = Decimal.Parse(reader[_December].ToString());
            }
            if (reader[_YearTotal] != DBNull.Value)
            {
                budgetforecast.YearTotal = Decimal.Parse(reader[_YearTotal].ToString());
            }
            return budgetforecast;
        }

        /// <summary>
        /// This method takes a BudgetForecast object and sets and creates any objects that this objects requires
        /// </summary>
        /// <param name="budgetforecast">The BudgetForecast object to load</param>
        /// <returns>The loaded BudgetForecast object</returns>
        private static BudgetForecast LoadObject(BudgetForecast budgetforecast)
        {

            // Returns the same instance it was given; nothing is copied.
            return budgetforecast;
        }

        /// <summary>
        /// This method takes a List of BudgetForecast objects and sets and creates any objects that this objects requires
        /// </summary>
        /// <param name="budgetforecasts">The List of BudgetForecast objects to load</param>
        /// <returns>The loaded List of BudgetForecast objects</returns>
        private static List<BudgetForecast> LoadObjects(List<BudgetForecast> budgetforecasts)
        {
            // The new list holds the same objects as the input, in the same order. An empty input
            // gives an empty list.
            List<BudgetForecast> detailedbudgetforecasts = new List<BudgetForecast>();

            foreach (BudgetForecast budgetforecast in budgetforecasts)
            {
                detailedbudgetforecasts.Add(LoadObject(budgetforecast));
            }
            return detailedbudgetforecasts;
        }
        #endregion

    }
}
