/*
 * Maps rows of the DailyReport table to DailyReport objects and back through static methods. Each
 * method opens its own connection from DataConnection, builds SQL from the column-name fields,
 * adds parameters and runs the statement. Reads pass every row through ToObject and then
 * LoadObjects or LoadObject, which hand back the same objects in the same order. Writes and
 * deletes report success as whether ExecuteNonQuery affected more than zero rows. The filter
 * overloads take column names from DailyReportFields enum values and, for custom comparisons, an
 * operator vetted by CheckOperator, so only the compared values travel as parameters.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using DotNetHelpers;

namespace NorlaVio.DataAccessLayer
{
    ///<summary>
    ///This class is meant for simple DailyReport processing (getting, inserting, modifying), not for all possible selects all possible
    ///conditions which would be rather done by custom select statements (using a OO approach or simple inline).
    ///Uses object arrays to enable simple query building for variable user input into sql queries
    ///While still avoiding sql injections or rather quotation requirements.
    ///</summary>
    public class DailyReports : DataAccessObject
    {
        /// <summary>
        /// These static strings are used both inside the SQL text and as column keys in ToObject,
        /// so renaming one changes both the statements and the reader lookups.
        /// </summary>
        private static string _tableName = "DailyReport";
        private static string _ID = "ID";
        private static string _ReportDate = "ReportDate";
        private static string _ReportSection = "ReportSection";
        private static string _Department = "Department";
        private static string _Shift = "Shift";
        private static string _Crew = "Crew";
        private static string _Activity = "Activity";
        private static string _Actual = "Actual";
        private static string _Target = "Target";
        private static string _MonthActual = "MonthActual";
        private static string _MonthTarget = "MonthTarget";
        private static string _MonthVariance = "MonthVariance";
        private static string _YearActual = "YearActual";
        private static string _YearTarget = "YearTarget";
        private static string _YearVariance = "YearVariance";
        private static string _OpeningBalance = "OpeningBalance";
        private static string _Comments = "Comments";

        #region GET Statements
        ///<summary>
        ///Returns all DailyReports via list object.
        ///</summary>
        public static List<DailyReport> SelectAll()
        {
            // Starts empty, so a table with no rows gives an empty list rather than null.
            List<DailyReport> DailyReportList = new List<DailyReport>();

            // The using block disposes the connection when the method leaves it, including when an
            // exception is thrown during reading.
            using(var connection = DataConnection.Connection())
            {
												//define string
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sql);

                // The connection has to be open before ExecuteReader runs, and this happens only
                // after the command is fully built.
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // Rows are appended in the order the reader returns them; without an ORDER BY
                    // that order is left to the database.
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            // LoadObjects copies the entries into a new list, and LoadObject leaves each one
            // unchanged, so callers get the same objects ToObject built.
            return LoadObjects(DailyReportList);
        }

        ///<summary>
        ///Returns a single DailyReport by id.
        ///</summary>
        public static DailyReport SelectById(int id)
        {
            // Holds the result; if no row matches, this freshly constructed object stays in place
            // and the ID check below decides whether null is returned.
            DailyReport dailyreport = new DailyReport();

            using(var connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // Each row read overwrites the previous one, so if more than one row carried this
                // ID, the last one read would be returned.
                while (reader.Read())
                {
                    dailyreport = DailyReports.ToObject(reader);
                }
            }

            // Only a positive ID counts as found. A missing row, or a stored ID of zero or below,
            // both give null to the caller.
            if( dailyreport.ID > 0 ){
                return LoadObject(dailyreport);
            }
            else
            {
                return null;
            }
        }

        ///<summary>
        ///Returns all DailyReports via list object filtered by custom filter or filters.
        ///</summary>
        public static List<DailyReport> SelectBy( Constants.DailyReportFields fieldName, object value )
        {
            List<DailyReport> DailyReportList = new List<DailyReport>();

            using(var connection = DataConnection.Connection())
            {
                // fieldName.ToString() yields the enum member's name, which is pasted into the SQL
                // as the column name, so every DailyReportFields member must match a column name
                // exactly. For example, Department gives "WHERE Department = @value".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // Every matching row becomes one DailyReport through ToObject; no match gives
                    // an empty list.
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            return LoadObjects(DailyReportList);
        }

        ///<summary>
        ///Returns all DailyReports via list object filtered by custom filter or filters.
        ///</summary>
        public static List<DailyReport> SelectBy( Constants.DailyReportFields fieldName, string operatorType, object value )
        {
            List<DailyReport> DailyReportList = new List<DailyReport>();

            using(var connection = DataConnection.Connection())
            {
                // operatorType must be a comparison operator accepted by CheckOperator, and is placed
                // in the SQL text between the column and @value. For example, Shift with ">=" gives
                // "WHERE Shift >= @value". Only value is passed as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                // By this point CheckOperator has already run while the SQL was built, so an
                // unsupported operator throws ArgumentException before the connection is opened.
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            return LoadObjects(DailyReportList);
        }

        ///<summary>
        ///Returns all DailyReports via list object filtered by custom filter or filters.
        ///</summary>
        public static List<DailyReport> SelectBy(Constants.DailyReportFields fieldName1, object value1, Constants.DailyReportFields fieldName2, object value2 )
        {
            List<DailyReport> DailyReportList = new List<DailyReport>();

            using(var connection = DataConnection.Connection())
            {
                // Both conditions must hold because they are joined with AND. For example,
                // Department with 3 and Shift with 2 gives "WHERE Department = @value1 AND Shift =
                // @value2".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            return LoadObjects(DailyReportList);
        }

        ///<summary>
        ///Returns all DailyReports via list object filtered by custom filter or filters and sorts by a custom field.
        ///</summary>
        public static List<DailyReport> SelectBy(Constants.DailyReportFields fieldName, object value, Constants.DailyReportFields sortField)
        {
            List<DailyReport> DailyReportList = new List<DailyReport>();

            using(var connection = DataConnection.Connection())
            {
                // ORDER BY is given no direction, so SQL sorts ascending on the chosen column. For
                // example, Shift filtered on Department and sorted by ReportDate gives "WHERE
                // Shift = @value ORDER BY ReportDate".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            return LoadObjects(DailyReportList);
        }

        ///<summary>
        ///Returns all DailyReports via list object filtered by custom filter or filters and sorts by a custom field.
        ///</summary>
        public static List<DailyReport> SelectBy(Constants.DailyReportFields fieldName, string operatorType, object value, Constants.DailyReportFields sortField)
        {
            List<DailyReport> DailyReportList = new List<DailyReport>();

            using(var connection = DataConnection.Connection())
            {
                // Combines the checked operator with a sort. For example, Actual with "<" and
                // ReportDate gives "WHERE Actual < @value ORDER BY ReportDate".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    DailyReportList.Add(DailyReports.ToObject(reader));
                }
            }

            return LoadObjects(DailyReportList);
        }
        #endregion

        #region INSERT Statements
        ///<summary>
        ///Inserts a new DailyReport record into the database.
        ///</summary>
        public static bool Insert(ref DailyReport dailyreport)
        {
            // The report is passed by ref, and its ID is overwritten below with the value the
            // database assigns.
            int returnValue = 0;

            using(var connection = DataConnection.Connection())
            {
                // The ID column is left out of the insert list because the database generates it.
                // SCOPE_IDENTITY() then hands that new value back through the @ID output parameter
                // in the same batch.
                string sqlInsert = "INSERT INTO "+_tableName+" ("+_ReportDate+", "+_ReportSection+", "+_Department+", "+_Shift+", "+_Crew+", "+_Activity+", "+_Actual+", "+_Target+", "+_MonthActual+", "+_MonthTarget+", "+_MonthVariance+", "+_YearActual+", "+_YearTarget+", "+_YearVariance+", "+_OpeningBalance+", "+_Comments+") VALUES (@ReportDate, @ReportSection, @Department, @Shift, @Crew, @Activity, @Actual, @Target, @MonthActual, @MonthTarget, @MonthVariance, @YearActual, @YearTarget, @YearVariance, @OpeningBalance, @Comments) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sqlInsert);

	            // Each parameter name here matches a placeholder in the INSERT text, in the same
	            // column order.
	            AddParameter(command, "ReportDate", dailyreport.ReportDate);
	            AddParameter(command, "ReportSection", dailyreport.ReportSection);
	            AddParameter(command, "Department", dailyreport.Department);
	            AddParameter(command, "Shift", dailyreport.Shift);
	            AddParameter(command, "Crew", dailyreport.Crew);
	            AddParameter(command, "Activity", dailyreport.Activity);
	            AddParameter(command, "Actual", dailyreport.Actual);
	            AddParameter(command, "Target", dailyreport.Target);
	            AddParameter(command, "MonthActual", dailyreport.MonthActual);
	            AddParameter(command, "MonthTarget", dailyreport.MonthTarget);
	            AddParameter(command, "MonthVariance", dailyreport.MonthVariance);
	            AddParameter(command, "YearActual", dailyreport.YearActual);
	            AddParameter(command, "YearTarget", dailyreport.YearTarget);
	            AddParameter(command, "YearVariance", dailyreport.YearVariance);
	            AddParameter(command, "OpeningBalance", dailyreport.OpeningBalance);
	            AddParameter(command, "Comments", dailyreport.Comments);
				// The ID parameter is declared as an Int32 output with no input value, so the
				// database can fill it after the insert.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// The reference is kept so the output value can be read once the command has
				// executed.
				IDataParameter outputParam = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				// ExecuteNonQuery returns the number of rows the INSERT affected; the SET of @ID
				// does not add to that count.
				returnValue = command.ExecuteNonQuery();
				// The cast requires the output parameter to hold an int after execution. This
				// writes the new key back into the caller's object through the ref argument.
				dailyreport.ID = (int)outputParam.Value;
            }
            // True when at least one row was inserted.
            return returnValue > 0;
        }
        #endregion

        #region Update Statements
        ///<summary>
        ///Updates a DailyReport record in the database.
        ///</summary>
        public static bool Update(DailyReport dailyreport)
        {
            int returnValue = 0;

            using(var connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, so the caller should pass
                // a fully loaded report. Fields left at their defaults replace whatever is stored.
                string sqlUpdate = "UPDATE " + _tableName + " SET " + _ReportDate + "=@ReportDate, " + _ReportSection + "=@ReportSection, " + _Department + "=@Department, " + _Shift + "=@Shift, " + _Crew + "=@Crew, " + _Activity + "=@Activity, " + _Actual + "=@Actual, " + _Target + "=@Target, " + _MonthActual + "=@MonthActual, " + _MonthTarget + "=@MonthTarget, " + _MonthVariance + "=@MonthVariance, " + _YearActual + "=@YearActual, " + _YearTarget + "=@YearTarget, " + _YearVariance + "=@YearVariance, " + _OpeningBalance + "=@OpeningBalance, " + _Comments + "=@Comments WHERE " +  _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sqlUpdate);

                // The ID supplies the WHERE key and selects which row changes; it is never updated
                // itself.
                AddParameter(command, "ID", dailyreport.ID);
	            AddParameter(command, "ReportDate", dailyreport.ReportDate);
	            AddParameter(command, "ReportSection", dailyreport.ReportSection);
	            AddParameter(command, "Department", dailyreport.Department);
	            AddParameter(command, "Shift", dailyreport.Shift);
	            AddParameter(command, "Crew", dailyreport.Crew);
	            AddParameter(command, "Activity", dailyreport.Activity);
	            AddParameter(command, "Actual", dailyreport.Actual);
	            AddParameter(command, "Target", dailyreport.Target);
	            AddParameter(command, "MonthActual", dailyreport.MonthActual);
	            AddParameter(command, "MonthTarget", dailyreport.MonthTarget);
	            AddParameter(command, "MonthVariance", dailyreport.MonthVariance);
	            AddParameter(command, "YearActual", dailyreport.YearActual);
	            AddParameter(command, "YearTarget", dailyreport.YearTarget);
	            AddParameter(command, "YearVariance", dailyreport.YearVariance);
	            AddParameter(command, "OpeningBalance", dailyreport.OpeningBalance);
	            AddParameter(command, "Comments", dailyreport.Comments);
				connection.Open();
                returnValue = command.ExecuteNonQuery();
            }

            // False when no row has the given ID, because then zero rows are affected.
            return returnValue > 0;
        }
        #endregion

        #region Delete Statement
        ///<summary>
        ///Delete a DailyReport record from the database.
        ///</summary>
        public static bool Delete(DailyReport dailyreport)
        {
            int returnValue = 0;

            using (var connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sql);

                // Only the ID of the passed report is used; none of its other fields are read.
                AddParameter(command, "ID", dailyreport.ID);

                connection.Open();
                returnValue = command.ExecuteNonQuery();
            }

            return returnValue > 0;
        }

        ///<summary>
        ///Delete all DailyReports records from the database.
        ///</summary>
        public static bool DeleteAll()
        {
            int returnValue = 0;

            using (var connection = DataConnection.Connection())
            {
                // The format string has no placeholders and the argument array is empty, so the
                // result is simply the statement with the table name. It has no WHERE clause, so
                // every row is removed.
                string sql = string.Format("DELETE FROM " + _tableName, new object[0]);

                IDbCommand command = DataConnection.Command(connection, sql);

                connection.Open();
                returnValue = command.ExecuteNonQuery();
            }

            // False when the table was already empty, since zero rows are affected.
            return returnValue > 0;
        }

        ///<summary>
        ///Delete all DailyReports comments from the database.
        ///</summary>
        public static bool DeleteComments()
        {
            int returnValue = 0;

            using (var connection = DataConnection.Connection())
            {
                // Removes rows whose Activity column holds the text Comments; the Comments column
                // itself is not consulted. The quoted value is a fixed literal, so no parameter is
                // added.
                string sql = string.Format("DELETE FROM {0} WHERE [Activity] = '{1}'", _tableName, "Comments");

                IDbCommand command = DataConnection.Command(connection, sql);

                connection.Open();
                returnValue = command.ExecuteNonQuery();
            }

            return returnValue > 0;
        }
        #endregion

        #region Helper Methods
        ///<summary>
        ///Convert the SqlDataReader result to an DailyReport object.
        ///</summary>
        private static DailyReport ToObject(IDataReader reader)
        {
            DailyReport DailyReportObject = new DailyReport();


            // ID is read without a DBNull check, so this column must be non-null in every row or
            // int.Parse throws.
            DailyReportObject.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is assigned only when it is not DBNull; otherwise the property
            // keeps whatever the DailyReport constructor gave it.
            if(reader[_ReportDate] != DBNull.Value)
                DailyReportObject.ReportDate = DateTime.Parse(reader[_ReportDate].ToString());
            if(reader[_ReportSection] != DBNull.Value)
                DailyReportObject.ReportSection = int.Parse(reader[_ReportSection].ToString());
            if(reader[_Department] != DBNull.Value)
                DailyReportObject.Department = int.Parse(reader[_Department].ToString());
            if(reader[_Shift] != DBNull.Value)
                DailyReportObject.Shift = int.Parse(reader[_Shift].ToString());
            if(reader[_Crew] != DBNull.Value)
                DailyReportObject.Crew = reader[_Crew].ToString();
            if(reader[_Activity] != DBNull.Value)
                DailyReportObject.Activity = reader[_Activity].ToString();
            if(reader[_Actual] != DBNull.Value)
                DailyReportObject.Actual = decimal.Parse(reader[_Actual].ToString());
            if(reader[_Target] != DBNull.Value)
                DailyReportObject.Target = decimal.Parse(reader[_Target].ToString());
            if(reader[_MonthActual] != DBNull.Value)
                DailyReportObject.MonthActual = decimal.Parse(reader[_MonthActual].ToString());
            if(reader[_MonthTarget] != DBNull.Value)
                DailyReportObject.MonthTarget = decimal.Parse(reader[_MonthTarget].ToString());
            if(reader[_MonthVariance] != DBNull.Value)
                DailyReportObject.MonthVariance = decimal.Parse(reader[_MonthVariance].ToString());
            if(reader[_YearActual] != DBNull.Value)
                DailyReportObject.YearActual = decimal.Parse(reader[_YearActual].ToString());
            if(reader[_YearTarget] != DBNull.Value)
                DailyReportObject.YearTarget = decimal.Parse(reader[_YearTarget].ToString());
            if(reader[_YearVariance] != DBNull.Value)
                DailyReportObject.YearVariance = decimal.Parse(reader[_YearVariance].ToString());
            if(reader[_OpeningBalance] != DBNull.Value)
                DailyReportObject.OpeningBalance = decimal.Parse(reader[_OpeningBalance].ToString());
            if(reader[_Comments] != DBNull.Value)
                DailyReportObject.Comments = reader[_Comments].ToString();

            return DailyReportObject;
        }

        /// <summary>
        /// Returns its argument unchanged, so SelectById and LoadObjects pass along exactly the
        /// objects ToObject created.
        /// </summary>
        private static DailyReport LoadObject(DailyReport dailyreport)
        {
            return dailyreport;
        }

        /// <summary>
        /// Builds a new list with the same elements and order as the input; an empty input gives an
        /// empty list.
        /// </summary>
        private static List<DailyReport> LoadObjects(List<DailyReport> dailyreports)
        {
            List<DailyReport> dailyreportObjs = new List<DailyReport>();

            foreach(var dailyreport in dailyreports)
            {
                dailyreportObjs.Add(LoadObject(dailyreport));
            }

            return dailyreportObjs;
        }

        /// <summary>
        /// Returns the operator if it is a supported SQL comparison operator; otherwise throws.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            // Null becomes an empty string, which matches no case and so reaches the throw.
            // Trimming and upper-casing let input such as " like " match the case for LIKE.
            string op = operatorType == null ? string.Empty : operatorType.Trim().ToUpperInvariant();
            switch (op)
            {
                case "=":
                case "<>":
                case "!=":
                case "<":
                case ">":
                case "<=":
                case ">=":
                case "LIKE":
                case "NOT LIKE":
                    // The normalised text is returned instead of the caller's string, so only the
                    // spellings listed above ever reach the SQL. For example, "not like" comes
                    // back as "NOT LIKE".
                    return op;
            }
            // Reached for any other text, including an empty string, so callers get
            // ArgumentException before any query runs.
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
        #endregion
    }
}
