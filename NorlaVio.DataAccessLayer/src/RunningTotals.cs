/*
 * Maps rows of the RunningTotals table to RunningTotal objects and back, using static read,
 * insert, update and delete methods. Each method opens its own connection from DataConnection and
 * disposes it before returning. Every read sends reader rows through ToObject, then through
 * LoadObjects or LoadObject, before handing them to the caller. Column names come from the private
 * static string fields, except in SelectBy, where they are the names of
 * Constants.RunningTotalFields members. ReduceFigures and IncreaseFigures build on these methods:
 * they load a department's rows, change the current-year row for one activity in memory, and write
 * it back with Update.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static, so callers use the class directly; the only state shared between
    /// calls is the set of table and column name strings below.
    /// </summary>
    public class RunningTotals : DataAccessObject
    {
        /// <summary>
        /// Table name placed into every SQL statement built in this class.
        /// </summary>
        private static string _tableName = "RunningTotals";
        /// <summary>
        /// Column names used both inside SQL text and as keys into the data reader in ToObject, so
        /// each must match the table's column spelling exactly.
        /// </summary>
        private static string _ID = "ID";
        private static string _ActualYear = "ActualYear";
        private static string _DateUpdated = "DateUpdated";
        private static string _Department = "Department";
        private static string _Activity = "Activity";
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


        /// <summary>
        /// Returns every row of the table, or an empty list if the table is empty; with no ORDER
        /// BY, the row order is whatever the database returns.
        /// </summary>
        public static List<RunningTotal> SelectAll()
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }

        /// <summary>
        /// Looks up one row by primary key and returns null when nothing usable is found.
        /// </summary>
        public static RunningTotal SelectById(int id)
        {
            var runningtotal = new RunningTotal();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID"
                    , _tableName
                    , _ID);
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // If several rows came back, each one overwrites the variable and the last row
                // wins; if none came back, the object created above is kept unchanged.
                while (reader.Read())
                {
                    runningtotal = ToObject(reader);
                }
            }

            // Any object whose ID is zero or negative counts as not found, including the unloaded
            // default object left when the query returned no rows.
            if (runningtotal.ID > 0)
                return LoadObject(runningtotal);
            else
                return null;
        }

        /// <summary>
        /// Equality filter on one column; the column name is the enum member's name from ToString,
        /// so a member of Constants.RunningTotalFields only works here if it is spelled like a
        /// table column.
        /// </summary>
        public static List<RunningTotal> SelectBy(Constants.RunningTotalFields fieldName, object value)
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);

                // The value goes in as a parameter, so only the column name and the operator are
                // part of the SQL text.
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }
        public static List<RunningTotal> SelectBy(Constants.RunningTotalFields fieldName, string operatorType, object value)
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }

        /// <summary>
        /// Both conditions must hold because they are joined with AND; for example, Department = 3
        /// and ActualYear = 2024 returns only rows matching both.
        /// </summary>
        public static List<RunningTotal> SelectBy(Constants.RunningTotalFields fieldName1, object value1, Constants.RunningTotalFields fieldName2, object value2)
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1" + " AND " + fieldName2.ToString() + " = @value2";
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }

        /// <summary>
        /// Equality filter with results sorted on sortField; no direction is given, so SQL sorts
        /// ascending.
        /// </summary>
        public static List<RunningTotal> SelectBy(Constants.RunningTotalFields fieldName, object value, Constants.RunningTotalFields sortField)
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value" + " ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }

        /// <summary>
        /// Combines the operator filter with ascending ordering on sortField.
        /// </summary>
        public static List<RunningTotal> SelectBy(Constants.RunningTotalFields fieldName, string operatorType, object value, Constants.RunningTotalFields sortField)
        {
            var runningtotals = new List<RunningTotal>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    runningtotals.Add(ToObject(reader));
                }
            }

            return LoadObjects(runningtotals);
        }

        /// <summary>
        /// Inserts one row and writes the database-generated key into the caller's object, which
        /// the ref parameter also lets the caller's variable see.
        /// </summary>
        public static bool Insert(ref RunningTotal runningtotal)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The batch ends by copying SCOPE_IDENTITY() into @ID, which in SQL Server is the
                // identity value created in this scope, so the ID column itself is never inserted.
                string sql = "INSERT INTO " + _tableName + " ("
                + _ActualYear + ", "
                + _DateUpdated + ", "
                + _Department + ", "
                + _Activity + ", "
                + _OpeningBalance + ", "
                + _MTD + ", "
                + _YTD + ", "
                + _January + ", "
                + _February + ", "
                + _March + ", "
                + _April + ", "
                + _May + ", "
                + _June + ", "
                + _July + ", "
                + _August + ", "
                + _September + ", "
                + _October + ", "
                + _November + ", "
                + _December + ") VALUES ("
                + "@ActualYear, @DateUpdated, @Department, @Activity, @OpeningBalance, @MTD, @YTD, @January, @February, @March, @April, @May"
                + ", @June, @July, @August, @September, @October, @November, @December"
                + ") SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                // Nineteen data columns are sent, in the same order as the column list above; the
                // ID is left out because the database creates it.
                AddParameter(command, "ActualYear", runningtotal.ActualYear);
                AddParameter(command, "DateUpdated", runningtotal.DateUpdated);
                AddParameter(command, "Department", runningtotal.Department);
                AddParameter(command, "Activity", runningtotal.Activity);
                AddParameter(command, "OpeningBalance", runningtotal.OpeningBalance);
                AddParameter(command, "MTD", runningtotal.MTD);
                AddParameter(command, "YTD", runningtotal.YTD);
                AddParameter(command, "January", runningtotal.January);
                AddParameter(command, "February", runningtotal.February);
                AddParameter(command, "March", runningtotal.March);
                AddParameter(command, "April", runningtotal.April);
                AddParameter(command, "May", runningtotal.May);
                AddParameter(command, "June", runningtotal.June);
                AddParameter(command, "July", runningtotal.July);
                AddParameter(command, "August", runningtotal.August);
                AddParameter(command, "September", runningtotal.September);
                AddParameter(command, "October", runningtotal.October);
                AddParameter(command, "November", runningtotal.November);
                AddParameter(command, "December", runningtotal.December);

                // ID is declared as an Int32 output parameter with no input value, and the
                // database fills it in when the batch runs.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its value can be read after execution,
                // when the database has filled it in.
                IDataParameter outputParameter = (IDataParameter)command.Parameters["ID"];
                connection.Open();

                result = command.ExecuteNonQuery();

                // The output value only exists after ExecuteNonQuery has run; the cast to int
                // needs it to be a non-null integer.
                runningtotal.ID = (int)outputParameter.Value;
            }

            // ExecuteNonQuery reports the rows touched by the INSERT, so a successful single-row
            // insert gives 1 and returns true.
            return result > 0;
        }

        /// <summary>
        /// Overwrites all nineteen data columns of the row whose ID matches, so any field left
        /// unset on the object replaces the stored value with whatever the object holds.
        /// </summary>
        public static bool Update(RunningTotal runningtotal)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET "
                    + _ActualYear + "=@ActualYear, "
                    + _DateUpdated + "=@DateUpdated, "
                    + _Department + "=@Department, "
                    + _Activity + "=@Activity, "
                    + _OpeningBalance + "=@OpeningBalance, "
                    + _MTD + "=@MTD, "
                    + _YTD + "=@YTD, "
                    + _January + "=@January, "
                    + _February + "=@February, "
                    + _March + "=@March, "
                    + _April + "=@April, "
                    + _May + "=@May, "
                    + _June + "=@June, "
                    + _July + "=@July, "
                    + _August + "=@August, "
                    + _September + "=@September, "
                    + _October + "=@October, "
                    + _November + "=@November, "
                    + _December + "=@December WHERE " 
                    + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);

                // ID fills only the WHERE clause; the key itself is never changed.
                AddParameter(command, "ID", runningtotal.ID);
                AddParameter(command, "ActualYear", runningtotal.ActualYear);
                AddParameter(command, "DateUpdated", runningtotal.DateUpdated);
                AddParameter(command, "Department", runningtotal.Department);
                AddParameter(command, "Activity", runningtotal.Activity);
                AddParameter(command, "OpeningBalance", runningtotal.OpeningBalance);
                AddParameter(command, "MTD", runningtotal.MTD);
                AddParameter(command, "YTD", runningtotal.YTD);
                AddParameter(command, "January", runningtotal.January);
                AddParameter(command, "February", runningtotal.February);
                AddParameter(command, "March", runningtotal.March);
                AddParameter(command, "April", runningtotal.April);
                AddParameter(command, "May", runningtotal.May);
                AddParameter(command, "June", runningtotal.June);
                AddParameter(command, "July", runningtotal.July);
                AddParameter(command, "August", runningtotal.August);
                AddParameter(command, "September", runningtotal.September);
                AddParameter(command, "October", runningtotal.October);
                AddParameter(command, "November", runningtotal.November);
                AddParameter(command, "December", runningtotal.December);
                connection.Open();

                result = command.ExecuteNonQuery();
            }

            // False when no row has that ID, because zero rows were affected.
            return result > 0;
        }

        /// <summary>
        /// Only runningtotal.ID is read; the other fields play no part in which row is removed.
        /// </summary>
        public static bool Delete(RunningTotal runningtotal)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "ID", runningtotal.ID);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Builds one object from the reader's current row; callers must have called Read and got
        /// true first.
        /// </summary>
        private static RunningTotal ToObject(IDataReader reader)
        {
            var t = new RunningTotal();

            // ID is parsed without a DBNull check, so every row must have a value in its ID
            // column.
            t.ID = int.Parse(reader[_ID].ToString());
            // Every other column is copied only when it is not DBNull; a null column leaves that
            // property at the value given by RunningTotal's constructor.
            if (reader[_ActualYear] != DBNull.Value)
                t.ActualYear = int.Parse(reader[_ActualYear].ToString());
            if (reader[_DateUpdated] != DBNull.Value)
                t.DateUpdated = DateTime.Parse(reader[_DateUpdated].ToString());
            if (reader[_Department] != DBNull.Value)
                t.Department = int.Parse(reader[_Department].ToString());
            if (reader[_Activity] != DBNull.Value)
                t.Activity = reader[_Activity].ToString();
            if (reader[_OpeningBalance] != DBNull.Value)
                t.OpeningBalance = decimal.Parse(reader[_OpeningBalance].ToString());
            if (reader[_MTD] != DBNull.Value)
                t.MTD = decimal.Parse(reader[_MTD].ToString());
            if (reader[_YTD] != DBNull.Value)
                t.YTD = decimal.Parse(reader[_YTD].ToString());
            if (reader[_January] != DBNull.Value)
                t.January = decimal.Parse(reader[_January].ToString());
            if (reader[_February] != DBNull.Value)
                t.February = decimal.Parse(reader[_February].ToString());
            if (reader[_March] != DBNull.Value)
                t.March = decimal.Parse(reader[_March].ToString());
            if (reader[_April] != DBNull.Value)
                t.April = decimal.Parse(reader[_April].ToString());
            if (reader[_May] != DBNull.Value)
                t.May = decimal.Parse(reader[_May].ToString());
            if (reader[_June] != DBNull.Value)
                t.June = decimal.Parse(reader[_June].ToString());
            if (reader[_July] != DBNull.Value)
                t.July = decimal.Parse(reader[_July].ToString());
            if (reader[_August] != DBNull.Value)
                t.August = decimal.Parse(reader[_August].ToString());
            if (reader[_September] != DBNull.Value)
                t.September = decimal.Parse(reader[_September].ToString());
            if (reader[_October] != DBNull.Value)
                t.October = decimal.Parse(reader[_October].ToString());
            if (reader[_November] != DBNull.Value)
                t.November = decimal.Parse(reader[_November].ToString());
            if (reader[_December] != DBNull.Value)
                t.December = decimal.Parse(reader[_December].ToString());
            return t;
        }

        /// <summary>
        /// Returns the object unchanged; every read method passes its results through here before
        /// returning them.
        /// </summary>
        private static RunningTotal LoadObject(RunningTotal runningtotal)
        {
            return runningtotal;
        }

        /// <summary>
        /// Builds a new list holding the same objects in the same order; an empty input gives an
        /// empty list.
        /// </summary>
        private static List<RunningTotal> LoadObjects(List<RunningTotal> runningtotals)
        {
            var list = new List<RunningTotal>();

            foreach (RunningTotal t in runningtotals)
            {
                list.Add(LoadObject(t));
            }

            return list;
        }

        /// <summary>
        /// Returns the trimmed Activity of the row with this ID, or an empty string when SelectById
        /// returns null.
        /// </summary>
        public static string GetRTotalActivity(int id)
        {
            var activity = string.Empty;
            var r = SelectById(id);
            if (r != null)
            {
                activity = r.Activity.Trim();
            }
            return activity;
        }

        /// <summary>
        /// Subtracts loadTonnes from the current-year row for this department and activity and
        /// saves the change. For example, with loadTonnes 5, formMonth 3 and today in March, MTD,
        /// March and YTD each drop by 5; if today were in April, only March and YTD would change.
        /// </summary>
        public static bool ReduceFigures(decimal loadTonnes, string department, string activity, int formMonth)
        {
            var success = false;
            // The department string is passed as the parameter value and compared against the
            // Department column by the database.
            var rtotals = SelectBy(Constants.RunningTotalFields.Department, department);
            foreach (var r in rtotals)
            {
                // Only rows for the current calendar year are changed, and activity uses exact,
                // case-sensitive string equality without the trimming GetRTotalActivity applies.
                if (r.ActualYear == DateTime.Today.Year && r.Activity == activity)
                {
                    // MTD holds only the current month, so it changes only when the adjusted month
                    // is the one in progress today.
                    if (formMonth == DateTime.Today.Month)
                        r.MTD = r.MTD - loadTonnes;
                    // formMonth picks the monthly column from 1 to 12; any other value matches the
                    // default case, which changes no monthly column, although YTD and DateUpdated
                    // still change.
                    switch (formMonth)
                    {
                        case 1:
                            r.January = r.January - loadTonnes;
                            break;
                        case 2:
                            r.February = r.February - loadTonnes;
                            break;
                        case 3:
                            r.March = r.March - loadTonnes;
                            break;
                        case 4:
                            r.April = r.April - loadTonnes;
                            break;
                        case 5:
                            r.May = r.May - loadTonnes;
                            break;
                        case 6:
                            r.June = r.June - loadTonnes;
                            break;
                        case 7:
                            r.July = r.July - loadTonnes;
                            break;
                        case 8:
                            r.August = r.August - loadTonnes;
                            break;
                        case 9:
                            r.September = r.September - loadTonnes;
                            break;
                        case 10:
                            r.October = r.October - loadTonnes;
                            break;
                        case 11:
                            r.November = r.November - loadTonnes;
                            break;
                        case 12:
                            r.December = r.December - loadTonnes;
                            break;
                        default:
                            break;
                    }
                    // YTD is always adjusted for a matching row, whatever month was given.
                    r.YTD = r.YTD - loadTonnes;
                    r.DateUpdated = DateTime.Today;
                    // Every matching row is saved; success records that at least one row matched,
                    // not what Update returned.
                    RunningTotals.Update(r);
                    success = true;
                }
            }
            // False when the department has no row for the current year with this activity.
            return success;
        }

        /// <summary>
        /// Adds loadTonnes to the same columns that ReduceFigures subtracts from, under the same
        /// year, activity and month rules. For example, calling IncreaseFigures and then
        /// ReduceFigures with the same arguments on the same day puts MTD, the monthly column and
        /// YTD back to their starting values.
        /// </summary>
        public static bool IncreaseFigures(decimal loadTonnes, string department, string activity, int formMonth)
        {
            var success = false;
            var rtotals = SelectBy(Constants.RunningTotalFields.Department, department);
            foreach (var r in rtotals)
            {
                if (r.ActualYear == DateTime.Today.Year && r.Activity == activity)
                {
                    // As in ReduceFigures, MTD is raised only when formMonth is the current month.
                    if (formMonth == DateTime.Today.Month)
                        r.MTD = r.MTD + loadTonnes;
                    // A formMonth outside 1 to 12 leaves every monthly column as it was.
                    switch (formMonth)
                    {
                        case 1:
                            r.January = r.January + loadTonnes;
                            break;
                        case 2:
                            r.February = r.February + loadTonnes;
                            break;
                        case 3:
                            r.March = r.March + loadTonnes;
                            break;
                        case 4:
                            r.April = r.April + loadTonnes;
                            break;
                        case 5:
                            r.May = r.May + loadTonnes;
                            break;
                        case 6:
                            r.June = r.June + loadTonnes;
                            break;
                        case 7:
                            r.July = r.July + loadTonnes;
                            break;
                        case 8:
                            r.August = r.August + loadTonnes;
                            break;
                        case 9:
                            r.September = r.September + loadTonnes;
                            break;
                        case 10:
                            r.October = r.October + loadTonnes;
                            break;
                        case 11:
                            r.November = r.November + loadTonnes;
                            break;
                        case 12:
                            r.December = r.December + loadTonnes;
                            break;
                        default:
                            break;
                    }
                    // YTD grows for every matching row, including when formMonth fell through to
                    // the default case.
                    r.YTD = r.YTD + loadTonnes;
                    r.DateUpdated = DateTime.Today;
                    // DateUpdated is set to today's date with no time part, and the row is written
                    // back with Update.
                    RunningTotals.Update(r);
                    success = true;
                }
            }
            // True only if at least one current-year row matched the department and activity.
            return success;
        }
    }
}
