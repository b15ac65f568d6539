/*
 * Reads and writes rows of the ActualAccruals table as BusinessEntities.ActualAccruals objects
 * through static methods, and adjusts their monthly and running totals. Each query method opens
 * its own connection from DataConnection, builds SQL text from the static column-name fields,
 * binds values with AddParameter, and turns each row into an entity with ToObject before passing
 * the list through LoadObjects. Insert, Update and Delete send one statement each and report
 * success as a positive affected-row count. ReduceFigures and IncreaseFigures find rows with the
 * two-field SelectBy, change the month, MTD and YTD figures in memory, then write every changed
 * row back with Update. The only shared state is the set of static name strings, which must match
 * the table's real column names.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;


namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Table gateway whose static members all work against the single table named by _tableName; it
    /// keeps no per-instance state.
    /// </summary>
    public class ActualAccruals : DataAccessObject
    {
        /// <summary>
        /// Spliced directly into every SQL statement below, so it must be the exact table name.
        /// </summary>
        private static string _tableName = "ActualAccruals";

        //private fields
        private static string _ID = "ID";
        /// <summary>
        /// The column-name fields serve both as SQL column names and as keys for reader lookups in
        /// ToObject, so renaming a column means changing its field here.
        /// </summary>
        private static string _ActualYear = "ActualYear";
        private static string _DateUpdated = "DateUpdated";
        private static string _Activity = "Activity";
        private static string _Department = "Department";
        private static string _BudgetItem = "BudgetItem";
        private static string _OpeningBalance = "OpeningBalance";
        private static string _MTD = "MTD";
        private static string _YTD = "YTD";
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
        private static string _UpdateTo = "UpdateTo";

        /// <summary>
        /// Returns every row in the table with no filter or ordering; an empty table gives an empty
        /// list, not null.
        /// </summary>
        public static List<BusinessEntities.ActualAccruals> SelectAll()
        {
            List<BusinessEntities.ActualAccruals> budgetactuals = new List<BusinessEntities.ActualAccruals>();

            // The using block disposes the connection once all rows are read, so the reader is
            // consumed inside it before the list leaves the method.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            // Rows are collected first and then passed through LoadObjects, the same finishing
            // step every list query uses.
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Looks up one row by primary key and returns it, or null when nothing is found.
        /// </summary>
        public static BusinessEntities.ActualAccruals SelectById(int id)
        {
            // Starts as a blank entity so the ID test below can tell whether any row was read;
            // this relies on a new entity's ID not being positive.
            NorlaVio.BusinessEntities.ActualAccruals budgetactual = new NorlaVio.BusinessEntities.ActualAccruals();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                // If more than one row came back, each pass overwrites budgetactual, so the last
                // row read is the one returned.
                while (reader.Read())
                {
                    budgetactual = ToObject(reader);
                }
            }

            // A row read from the table with, say, ID 12 passes this test; when no row matched,
            // the blank entity fails it and the caller gets null.
            if (budgetactual.ID > 0)
                return LoadObject(budgetactual);
            else
                return null;
        }

        public static List<NorlaVio.BusinessEntities.ActualAccruals> SelectBy(NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName, object value)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals = new List<NorlaVio.BusinessEntities.ActualAccruals>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the column name is put into the text; the value itself travels as the
                // @value parameter.
                string commandText = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName.ToString() + " = " + "@value";

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Same as the single-field filter, but the comparison placed between column and parameter
        /// is whatever text CheckOperator returns for operatorType.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActualAccruals> SelectBy(NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName, string operatorType, object value)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals = new List<NorlaVio.BusinessEntities.ActualAccruals>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Gives text of the form WHERE column op @value, with op supplied by
                // CheckOperator.
                string commandText = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " " + "@value";

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Requires both conditions together: a row is returned only when fieldName1 equals value1
        /// and fieldName2 equals value2. ReduceFigures and IncreaseFigures use this overload with
        /// Activity and BudgetItem.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActualAccruals> SelectBy(NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName1, object value1, NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName2, object value2)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals = new List<NorlaVio.BusinessEntities.ActualAccruals>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The two values bind to distinct parameter names @value1 and @value2 so neither
                // overwrites the other.
                string commandText = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName1.ToString() + " = " + "@value1" + " AND " + fieldName2.ToString() + " = " + "@value2";

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Equality filter on one column with results sorted by a second column; with no direction
        /// given, SQL ORDER BY sorts ascending.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActualAccruals> SelectBy(NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName, object value, NorlaVio.BusinessEntities.Constants.ActualAccrualsFields sortField)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals = new List<NorlaVio.BusinessEntities.ActualAccruals>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // sortField, like fieldName, is turned into a column name through its enum member
                // name.
                string commandText = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName.ToString() + " = " + "@value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Combines the CheckOperator comparison with an ascending ORDER BY on sortField.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActualAccruals> SelectBy(NorlaVio.BusinessEntities.Constants.ActualAccrualsFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.ActualAccrualsFields sortField)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals = new List<NorlaVio.BusinessEntities.ActualAccruals>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName +
                                        " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " " + "@value" + " ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    budgetactuals.Add(ToObject(reader));
                }
            }
            return LoadObjects(budgetactuals);
        }

        /// <summary>
        /// Adds a new row and writes the identity value the database generated back into the
        /// caller's entity, which is why the argument is passed by ref.
        /// </summary>
        public static bool Insert(ref NorlaVio.BusinessEntities.ActualAccruals budgetactual)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order, one to one, or
                // values land in the wrong columns; ID is left out because the database generates
                // it.
                string commandText = "INSERT INTO " + _tableName +

                    " (" + _ActualYear + ", " +
                    _DateUpdated + ", " +
                    _Activity + ", " +
                    _Department + ", " +
                    _BudgetItem + ", " +
                    _OpeningBalance + ", " +
                    _MTD + ", " +
                    _YTD + ", " +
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
                    _UpdateTo + ")" +

                    " VALUES (@ActualYear, @DateUpdated, @Activity, @Department, @BudgetItem, @OpeningBalance, @MTD, @YTD, @January, @February, @March, @April, @May, @June, @July, @August, @September, @October, @November, @December, @UpdateTo) " +

                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, commandText);

                AddParameter(cmd, "ActualYear", budgetactual.ActualYear);
                AddParameter(cmd, "DateUpdated", budgetactual.DateUpdated);
                AddParameter(cmd, "Activity", budgetactual.Activity);
                AddParameter(cmd, "Department", budgetactual.Department);
                AddParameter(cmd, "BudgetItem", budgetactual.BudgetItem);
                AddParameter(cmd, "OpeningBalance", budgetactual.OpeningBalance);
                AddParameter(cmd, "MTD", budgetactual.MTD);
                AddParameter(cmd, "YTD", budgetactual.YTD);
                AddParameter(cmd, "January", budgetactual.January);
                AddParameter(cmd, "February", budgetactual.February);
                AddParameter(cmd, "March", budgetactual.March);
                AddParameter(cmd, "April", budgetactual.April);
                AddParameter(cmd, "May", budgetactual.May);
                AddParameter(cmd, "June", budgetactual.June);
                AddParameter(cmd, "July", budgetactual.July);
                AddParameter(cmd, "August", budgetactual.August);
                AddParameter(cmd, "September", budgetactual.September);
                AddParameter(cmd, "October", budgetactual.October);
                AddParameter(cmd, "November", budgetactual.November);
                AddParameter(cmd, "December", budgetactual.December);
                AddParameter(cmd, "UpdateTo", budgetactual.UpdateTo);
                // Declared as an Int32 output parameter with no input value; the database fills it
                // when the batch runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A handle on the output parameter is kept so its value can be read once the
                // command has run.
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];

                connection.Open();

                // The count reflects the rows the INSERT affected, so a successful insert gives 1.
                result = cmd.ExecuteNonQuery();

                // The cast expects an int value in the output parameter; after this line the
                // caller's entity carries the new ID.
                budgetactual.ID = (int)outputID.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Overwrites every data column of the row whose ID matches the entity with the entity's
        /// current values, so any property left unset on the entity is written as well. Returns
        /// false when no row has that ID.
        /// </summary>
        public static bool Update(NorlaVio.BusinessEntities.ActualAccruals budgetactual)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Each assignment in the SET list pairs a column with a parameter of the same
                // name; the list includes UpdateTo, and only ID stays out of it because it is the
                // key used in WHERE.
                string commandText = "UPDATE " + _tableName +
                    " SET " +
                    _ActualYear + "=@ActualYear, " +
                    _DateUpdated + "=@DateUpdated, " +
                    _Activity + "=@Activity, " +
                    _Department + "=@Department, " +
                    _BudgetItem + "=@BudgetItem, " +
                    _OpeningBalance + "=@OpeningBalance, " +
                    _MTD + "=@MTD, " +
                    _YTD + "=@YTD, " +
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
                    _UpdateTo + "=@UpdateTo, " +
                    _December + "=@December " +
                    "WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(connection, commandText);

                // ID is bound only for the WHERE clause; its value is never written.
                AddParameter(cmd, "ID", budgetactual.ID);
                AddParameter(cmd, "ActualYear", budgetactual.ActualYear);
                AddParameter(cmd, "DateUpdated", budgetactual.DateUpdated);
                AddParameter(cmd, "Activity", budgetactual.Activity);
                AddParameter(cmd, "Department", budgetactual.Department);
                AddParameter(cmd, "BudgetItem", budgetactual.BudgetItem);
                AddParameter(cmd, "OpeningBalance", budgetactual.OpeningBalance);
                AddParameter(cmd, "MTD", budgetactual.MTD);
                AddParameter(cmd, "YTD", budgetactual.YTD);
                AddParameter(cmd, "January", budgetactual.January);
                AddParameter(cmd, "February", budgetactual.February);
                AddParameter(cmd, "March", budgetactual.March);
                AddParameter(cmd, "April", budgetactual.April);
                AddParameter(cmd, "May", budgetactual.May);
                AddParameter(cmd, "June", budgetactual.June);
                AddParameter(cmd, "July", budgetactual.July);
                AddParameter(cmd, "August", budgetactual.August);
                AddParameter(cmd, "September", budgetactual.September);
                AddParameter(cmd, "October", budgetactual.October);
                AddParameter(cmd, "November", budgetactual.November);
                AddParameter(cmd, "December", budgetactual.December);
                AddParameter(cmd, "UpdateTo", budgetactual.UpdateTo);

                connection.Open();

                result = cmd.ExecuteNonQuery();
            }

            // True when at least one row changed, so an ID that matches no row returns false
            // rather than throwing.
            return result > 0;
        }

        /// <summary>
        /// Removes the row with the entity's ID; no other property of the entity is read. Returns
        /// false when no row had that ID.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.ActualAccruals budgetactual)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, commandText);
                AddParameter(cmd, "ID", budgetactual.ID);

                connection.Open();

                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }


        /// <summary>
        /// Maps the reader's current row to a new entity; it must be called only after
        /// reader.Read() has returned true.
        /// </summary>
        private static NorlaVio.BusinessEntities.ActualAccruals ToObject(IDataReader reader)
        {
            NorlaVio.BusinessEntities.ActualAccruals budgetactual = new NorlaVio.BusinessEntities.ActualAccruals();

            // ID is parsed without a DBNull check, so every row is expected to carry a non-null
            // ID.
            budgetactual.ID = Int32.Parse(reader[_ID].ToString());

            // Each nullable column is copied only when it holds a value; for a DBNull column the
            // property keeps whatever value a new entity starts with.
            if (reader[_ActualYear] != DBNull.Value)
                budgetactual.ActualYear = Int32.Parse(reader[_ActualYear].ToString());
            if (reader[_DateUpdated] != DBNull.Value)
                budgetactual.DateUpdated = DateTime.Parse(reader[_DateUpdated].ToString());
            if (reader[_Activity] != DBNull.Value)
                budgetactual.Activity = reader[_Activity].ToString();
            if (reader[_Department] != DBNull.Value)
                budgetactual.Department = Int32.Parse(reader[_Department].ToString());
            if (reader[_BudgetItem] != DBNull.Value)
                budgetactual.BudgetItem = reader[_BudgetItem].ToString();
            if (reader[_OpeningBalance] != DBNull.Value)
                budgetactual.OpeningBalance = Decimal.Parse(reader[_OpeningBalance].ToString());
            if (reader[_MTD] != DBNull.Value)
                budgetactual.MTD = Decimal.Parse(reader[_MTD].ToString());
            if (reader[_YTD] != DBNull.Value)
                budgetactual.YTD = Decimal.Parse(reader[_YTD].ToString());
            if (reader[_January] != DBNull.Value)
                budgetactual.January = Decimal.Parse(reader[_January].ToString());
            if (reader[_February] != DBNull.Value)
                budgetactual.February = Decimal.Parse(reader[_February].ToString());
            if (reader[_March] != DBNull.Value)
                budgetactual.March = Decimal.Parse(reader[_March].ToString());
            if (reader[_April] != DBNull.Value)
                budgetactual.April = Decimal.Parse(reader[_April].ToString());
            if (reader[_May] != DBNull.Value)
                budgetactual.May = Decimal.Parse(reader[_May].ToString());
            if (reader[_June] != DBNull.Value)
                budgetactual.June = Decimal.Parse(reader[_June].ToString());
            if (reader[_July] != DBNull.Value)
                budgetactual.July = Decimal.Parse(reader[_July].ToString());
            if (reader[_August] != DBNull.Value)
                budgetactual.August = Decimal.Parse(reader[_August].ToString());
            if (reader[_September] != DBNull.Value)
                budgetactual.September = Decimal.Parse(reader[_September].ToString());
            if (reader[_October] != DBNull.Value)
                budgetactual.October = Decimal.Parse(reader[_October].ToString());
            if (reader[_November] != DBNull.Value)
                budgetactual.November = Decimal.Parse(reader[_November].ToString());
            if (reader[_December] != DBNull.Value)
                budgetactual.December = Decimal.Parse(reader[_December].ToString());
            if (reader[_UpdateTo] != DBNull.Value)
                budgetactual.UpdateTo = Int32.Parse(reader[_UpdateTo].ToString());

            return budgetactual;
        }

        /// <summary>
        /// Returns its argument unchanged, so it is a single point every returned entity passes
        /// through after ToObject.
        /// </summary>
        private static NorlaVio.BusinessEntities.ActualAccruals LoadObject(NorlaVio.BusinessEntities.ActualAccruals budgetactual)
        {
            return budgetactual;
        }

        /// <summary>
        /// Builds a new list holding the same entity instances, in the same order, each passed
        /// through LoadObject.
        /// </summary>
        private static List<NorlaVio.BusinessEntities.ActualAccruals> LoadObjects(List<NorlaVio.BusinessEntities.ActualAccruals> budgetactuals)
        {
            List<NorlaVio.BusinessEntities.ActualAccruals> results = new List<NorlaVio.BusinessEntities.ActualAccruals>();
            foreach (NorlaVio.BusinessEntities.ActualAccruals budgetactual in budgetactuals)
            {
                results.Add(LoadObject(budgetactual));
            }

            return results;
        }

        //BUSINESS RULES
        #region business rules

        public static bool ReduceFigures(decimal loadTonnes, string activity, string budgetItem, int formMonth)
        {
            bool result = false;
            // The database filter uses the two-field equality overload; the checks below narrow
            // the results further in memory.
            List<BusinessEntities.ActualAccruals> actuals = SelectBy(Constants.ActualAccrualsFields.Activity, activity, Constants.ActualAccrualsFields.BudgetItem, budgetItem);
            foreach (BusinessEntities.ActualAccruals actual in actuals)
            {
                // Only rows for the current calendar year are touched, and Activity is compared
                // again with C#'s ordinal, case-sensitive ==, while the database match depends on
                // the column's collation.
                if (actual.ActualYear == DateTime.Today.Year && actual.Activity == activity)
                {
                    // MTD changes only when the form's month is today's month, so a correction to
                    // an earlier month alters that month's column and YTD but leaves MTD alone.
                    if (formMonth == DateTime.Today.Month)
                    {
                        actual.MTD = actual.MTD - loadTonnes;
                    }
                    // Picks the one month column to change; a formMonth outside 1 to 12 matches no
                    // case, so no month column changes, yet YTD still drops below. Example:
                    // formMonth 3 with today also in month 3, March 40, MTD 40, YTD 100 and
                    // loadTonnes 5 gives March 35, MTD 35, YTD 95.
                    switch (formMonth)
                    {
                        case 1:
                            actual.January = actual.January - loadTonnes;
                            break;
                        case 2:
                            actual.February = actual.February - loadTonnes;
                            break;
                        case 3:
                            actual.March = actual.March - loadTonnes;
                            break;
                        case 4:
                            actual.April = actual.April - loadTonnes;
                            break;
                        case 5:
                            actual.May = actual.May - loadTonnes;
                            break;
                        case 6:
                            actual.June = actual.June - loadTonnes;
                            break;
                        case 7:
                            actual.July = actual.July - loadTonnes;
                            break;
                        case 8:
                            actual.August = actual.August - loadTonnes;
                            break;
                        case 9:
                            actual.September = actual.September - loadTonnes;
                            break;
                        case 10:
                            actual.October = actual.October - loadTonnes;
                            break;
                        case 11:
                            actual.November = actual.November - loadTonnes;
                            break;
                        case 12:
                            actual.December = actual.December - loadTonnes;
                            break;
                    }
                    // YTD is reduced whenever the row matched, regardless of which month was
                    // chosen.
                    actual.YTD = actual.YTD - loadTonnes;
                    actual.DateUpdated = DateTime.Today;
                    // The result of Update is ignored; result becomes true once a row has been
                    // adjusted, even if the write changed nothing.
                    ActualAccruals.Update(actual);
                    result = true;
                }
            }
            return result;
        }

        /// <summary>
        /// Mirror of ReduceFigures that adds loadTonnes instead of subtracting it, with the same
        /// row selection and the same true/false result. The two calls cancel out only when made in
        /// the same month, because MTD is adjusted only while formMonth equals today's month.
        /// </summary>
        public static bool IncreaseFigures(decimal loadTonnes, string activity, string budgetItem, int formMonth)
        {
            bool result = false;
            List<BusinessEntities.ActualAccruals> actuals = SelectBy(Constants.ActualAccrualsFields.Activity, activity, Constants.ActualAccrualsFields.BudgetItem, budgetItem);
            foreach (BusinessEntities.ActualAccruals actual in actuals)
            {
                if (actual.ActualYear == DateTime.Today.Year && actual.Activity == activity)
                {
                    // Same rule as in ReduceFigures: MTD grows only when formMonth is the current
                    // month.
                    if (formMonth == DateTime.Today.Month)
                    {
                        actual.MTD = actual.MTD + loadTonnes;
                    }
                    // Example: formMonth 7 with today in month 9, July 20, MTD 15, YTD 80 and
                    // loadTonnes 4 gives July 24, MTD still 15, YTD 84.
                    switch (formMonth)
                    {
                        case 1:
                            actual.January = actual.January + loadTonnes;
                            break;
                        case 2:
                            actual.February = actual.February + loadTonnes;
                            break;
                        case 3:
                            actual.March = actual.March + loadTonnes;
                            break;
                        case 4:
                            actual.April = actual.April + loadTonnes;
                            break;
                        case 5:
                            actual.May = actual.May + loadTonnes;
                            break;
                        case 6:
                            actual.June = actual.June + loadTonnes;
                            break;
                        case 7:
                            actual.July = actual.July + loadTonnes;
                            break;
                        case 8:
                            actual.August = actual.August + loadTonnes;
                            break;
                        case 9:
                            actual.September = actual.September + loadTonnes;
                            break;
                        case 10:
                            actual.October = actual.October + loadTonnes;
                            break;
                        case 11:
                            actual.November = actual.November + loadTonnes;
                            break;
                        case 12:
                            actual.December = actual.December + loadTonnes;
                            break;
                    }
                    // YTD is raised for every matching row, including when formMonth matched no
                    // month case.
                    actual.YTD = actual.YTD + loadTonnes;
                    actual.DateUpdated = DateTime.Today;
                    // Each row is saved as soon as it is adjusted, and DateUpdated has just been
                    // set to today's date with no time part.
                    ActualAccruals.Update(actual);
                    result = true;
                }
            }
            return result;
        }

        #endregion


    }
}
