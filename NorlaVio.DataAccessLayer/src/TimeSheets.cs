/*
 * Maps the TimeSheets table to TimeSheet objects through static ADO.NET methods. Reads can fetch
 * all rows, one row by id, or rows filtered by one to three field conditions with an optional
 * sort; writes cover insert, update, delete by id and delete-all. Every method gets its own
 * connection from DataConnection inside a using block, builds SQL text from the table and
 * column-name fields, binds values with AddParameter, then opens the connection and runs the
 * command. Read paths turn each row into a TimeSheet with ToObject and then pass the results
 * through LoadObject or LoadObjects. Write paths return true when at least one row was affected,
 * and Insert also writes the generated ID back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using TimeSheetFields = NorlaVio.BusinessEntities.Constants.TimeSheetFields;
namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// DataAccessLayer class for TimeSheet
    /// </summary>
    public class TimeSheets : DataAccessObject
    {
        /// <summary>
        /// Table name used by every statement below. The column-name fields that follow are used
        /// both to build SQL text and to read reader columns by name in ToObject. The SelectBy
        /// overloads instead take column names from TimeSheetFields member names, so those names
        /// must also match the database columns.
        /// </summary>
        private static string _tableName = "TimeSheets";
        /// <summary>
        /// Key column. It is used in the WHERE of SelectById, Update and Delete and is read without
        /// a null check by ToObject. It is never in the INSERT column list, because Insert gets its
        /// value from SCOPE_IDENTITY.
        /// </summary>
        private static string _ID = "ID";
        private static string _TimeSheetNum = "TimeSheetNum";
        private static string _EmployeeID = "EmployeeID";
        private static string _FormDate = "FormDate";
        private static string _JobID = "JobID";
        private static string _JobLocation = "JobLocation";
        private static string _HoursWorked = "HoursWorked";
        private static string _EquipmentUsedID = "EquipmentUsedID";
        private static string _Description = "Description";
        private static string _MaterialID = "MaterialID";
        private static string _MaterialQty = "MaterialQty";
        private static string _ProjectID = "ProjectID";
        private static string _UnitOfMeasure = "UnitOfMeasure";
        private static string _LinkToEquipHistory = "LinkToEquipHistory";
        private static string _Exported = "Exported";
        private static string _GPSLong = "GPSLong";
        private static string _GPSLat = "GPSLat";
        private static string _SiteID = "SiteID";
        private static string _ShiftID = "ShiftID";
        private static string _SupervisorID = "SupervisorID";
        private static string _EmpCode = "EmpCode";
        private static string _CardTime = "CardTime";
        private static string _GLCostCode = "GLCostCode";
        private static string _ActivityCode = "ActivityCode";
        private static string _CostRate = "CostRate";
        private static string _ChargeRate = "ChargeRate";
        private static string _Comments = "Comments";
        /// <summary>
        /// Written just before Comments in both the INSERT and UPDATE lists, and read right after
        /// HoursWorked in ToObject. Order matters only inside the INSERT, where the column list and
        /// the VALUES list must line up position by position.
        /// </summary>
        private static string _Cost = "Cost";

        /// <summary>
        /// Reads every row with no WHERE or ORDER BY, so the list order is whatever the database
        /// returns. An empty table yields an empty list, not null.
        /// </summary>
        public static List<TimeSheet> SelectAll()
        {
            var timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                // The connection is opened only after the command is built. Every row is copied
                // into the list before the using block ends and closes the connection.
                connection.Open();

                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            // Results go through LoadObjects before returning, like every other list read in this
            // class.
            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Looks up at most one TimeSheet by its key and returns null when none qualifies.
        /// </summary>
        public static TimeSheet SelectById(int id)
        {
            var timesheets = new TimeSheet();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // string.Format inserts only the table and key column names; the id itself is
                // bound as a parameter.
                string sqlCommand = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                // If several rows matched, each one overwrites the previous, so the last row read
                // is the one kept.
                while (reader.Read())
                {
                    timesheets = ToObject(reader);
                }
            }

            // When no row is read, timesheets is still the object from new TimeSheet(), and this
            // test decides the outcome from its ID. A stored row whose ID is zero or negative is
            // also reported as null, so callers must handle a null return.
            if (timesheets.ID > 0)
                return TimeSheets.LoadObject(timesheets);
            else
                return null;
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName">TimeSheetFields fieldName</param>
        /// <param name="value">Value to search</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName, object value)
        {
            // Equality filter on one column. fieldName.ToString() gives the enum member name,
            // which is used directly as the column name. For example, if the enum has a member
            // EmployeeID and value is 42, the SQL is SELECT * FROM TimeSheets WHERE EmployeeID =
            // @value with 42 bound to @value.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the column name and the = sign enter the SQL text; the value is bound.
                // Under standard SQL null comparison, = never matches NULL, so this overload
                // cannot select rows whose column is NULL.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName">TimeSheetFields fieldName</param>
        /// <param name="operatorType">String operatorType</param>
        /// <param name="value">Value to search</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName, string operatorType, object value)
        {
            // Same as the one-field overload, but the comparison text is whatever CheckOperator
            // returns for operatorType. It sits between the column name and the parameter,
            // producing fieldName <op> @value.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The @value placeholder here must keep the same name as the one given to
                // AddParameter below.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName1">TimeSheetFields fieldName1</param>
        /// <param name="operatorType1">String operatorType1</param>
        /// <param name="value1">Value 1 to search</param>
        /// <param name="fieldName2">TimeSheetFields fieldName2</param>
        /// <param name="operatorType2">String operatorType2</param>
        /// <param name="value2">Value 2 to search</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName1, string operatorType1, object value1, TimeSheetFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions always joined by AND, so a row must satisfy both. Each condition has
            // its own CheckOperator result and its own parameter, @value1 and @value2, and the SQL
            // text and the AddParameter calls must use the same names.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName1">TimeSheetFields fieldName1</param>
        /// <param name="operatorType1">String operatorType1</param>
        /// <param name="value1">Value 1 to search</param>
        /// <param name="joinOperand">String joinOperand</param>
        /// <param name="fieldName2">TimeSheetFields fieldName2</param>
        /// <param name="operatorType2">String operatorType2</param>
        /// <param name="value2">Value 2 to search</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName1, string operatorType1, object value1, string joinOperand, TimeSheetFields fieldName2, string operatorType2, object value2)
        {
            // Like the AND overload, but joinOperand is written between the two conditions as
            // given. For example, OR returns rows matching either one: fieldName1 <op1> @value1 OR
            // fieldName2 <op2> @value2.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The doubled space before joinOperand does not change the SQL; it only separates
                // tokens.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName1">TimeSheetFields fieldName1</param>
        /// <param name="operatorType1">String operatorType1</param>
        /// <param name="value1">Value 1 to search</param>
        /// <param name="joinOperand1">String joinOperand1</param>
        /// <param name="fieldName2">TimeSheetFields fieldName2</param>
        /// <param name="operatorType2">String operatorType2</param>
        /// <param name="value2">Value 2 to search</param>
        /// <param name="joinOperand2">String joinOperand2</param>
        /// <param name="fieldName3">TimeSheetFields fieldName3</param>
        /// <param name="operatorType3">String operatorType3</param>
        /// <param name="value3">Value 3 to search</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName1, string operatorType1, object value1, string joinOperand1, TimeSheetFields fieldName2, string operatorType2, object value2, string joinOperand2, TimeSheetFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions are chained by joinOperand1 and joinOperand2 without parentheses,
            // so SQL precedence applies and AND binds tighter than OR. With joinOperand1 = OR and
            // joinOperand2 = AND, the filter A OR B AND C is evaluated as A OR (B AND C), not (A
            // OR B) AND C.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The extra spaces around the join words only separate tokens; @value1, @value2
                // and @value3 must match the three AddParameter calls below.
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }


        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName">TimeSheetFields fieldName</param>
        /// <param name="value">Value</param>
        /// <param name="sortField">TimeSheetFields Sorting Field</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName, object value, TimeSheetFields sortField)
        {
            // Equality filter plus ORDER BY on another TimeSheetFields member, whose name is also
            // used as a column name. With no ASC or DESC, the database sorts ascending.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Get ienumerable collection of TimeSheet
        /// </summary>
        /// <param name="fieldName">TimeSheetFields fieldName</param>
        /// <param name="operatorType">String operatorType</param>
        /// <param name="value">Value</param>
        /// <param name="sortField">TimeSheetFields Sorting Field</param>
        /// <returns></returns>
        public static List<TimeSheet> SelectBy(TimeSheetFields fieldName, string operatorType, object value, TimeSheetFields sortField)
        {
            // Combines the operator form with sorting, giving fieldName <op> @value ORDER BY
            // sortField in ascending order.
            List<TimeSheet> timesheetss = new List<TimeSheet>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlCommand = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    timesheetss.Add(ToObject(reader));
                }
            }

            return TimeSheets.LoadObjects(timesheetss);
        }

        /// <summary>
        /// Inserts every property except ID, then sets the caller's object ID from the identity
        /// generated for the new row; this is why the argument is passed by ref. Returns true when
        /// the command reports at least one affected row.
        /// </summary>
        public static bool Insert(ref TimeSheet timesheets)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order, position by
                // position; here Cost comes before Comments in both. The trailing SET @ID =
                // SCOPE_IDENTITY() runs in the same SQL Server batch and copies the identity value
                // created by this INSERT, in the current scope, into the output parameter.
                string sql = "INSERT INTO "
                             + _tableName
                             + " ("
                             + _TimeSheetNum + ", "
                             + _EmployeeID + ", "
                             + _FormDate + ", "
                             + _JobID + ", "
                             + _JobLocation + ", "
                             + _HoursWorked + ", "
                             + _EquipmentUsedID + ", "
                             + _Description + ", "
                             + _MaterialID + ", "
                             + _MaterialQty + ", "
                             + _ProjectID + ", "
                             + _UnitOfMeasure + ", "
                             + _LinkToEquipHistory + ", "
                             + _Exported + ", "
                             + _GPSLong + ", "
                             + _GPSLat + ", "
                             + _SiteID + ", "
                             + _ShiftID + ", "
                             + _SupervisorID + ", "
                             + _EmpCode + ", "
                             + _CardTime + ", "
                             + _GLCostCode + ", "
                             + _ActivityCode + ", "
                             + _CostRate + ", "
                             + _ChargeRate + ", "
                             + _Cost + ", "
                             + _Comments + ")"
                             + " VALUES ("
                             + "@TimeSheetNum, "
                             + "@EmployeeID, "
                             + "@FormDate, "
                             + "@JobID, "
                             + "@JobLocation, "
                             + "@HoursWorked, "
                             + "@EquipmentUsedID, "
                             + "@Description, "
                             + "@MaterialID, "
                             + "@MaterialQty, "
                             + "@ProjectID, "
                             + "@UnitOfMeasure, "
                             + "@LinkToEquipHistory, "
                             + "@Exported, "
                             + "@GPSLong, "
                             + "@GPSLat, "
                             + "@SiteID, "
                             + "@ShiftID, "
                             + "@SupervisorID, "
                             + "@EmpCode, "
                             + "@CardTime, "
                             + "@GLCostCode, "
                             + "@ActivityCode, "
                             + "@CostRate, "
                             + "@ChargeRate, "
                             + "@Cost, "
                             + "@Comments"
                             + ") SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sql);

                // Each name here must match an @ placeholder in the SQL text above. Values are
                // bound as parameters and never concatenated into the statement.
                AddParameter(command, "TimeSheetNum", timesheets.TimeSheetNum);
                AddParameter(command, "EmployeeID", timesheets.EmployeeID);
                AddParameter(command, "FormDate", timesheets.FormDate);
                AddParameter(command, "JobID", timesheets.JobID);
                AddParameter(command, "JobLocation", timesheets.JobLocation);
                AddParameter(command, "HoursWorked", timesheets.HoursWorked);
                AddParameter(command, "EquipmentUsedID", timesheets.EquipmentUsedID);
                AddParameter(command, "Description", timesheets.Description);
                AddParameter(command, "MaterialID", timesheets.MaterialID);
                AddParameter(command, "MaterialQty", timesheets.MaterialQty);
                AddParameter(command, "ProjectID", timesheets.ProjectID);
                AddParameter(command, "UnitOfMeasure", timesheets.UnitOfMeasure);
                AddParameter(command, "LinkToEquipHistory", timesheets.LinkToEquipHistory);
                AddParameter(command, "Exported", timesheets.Exported);
                AddParameter(command, "GPSLong", timesheets.GPSLong);
                AddParameter(command, "GPSLat", timesheets.GPSLat);
                AddParameter(command, "SiteID", timesheets.SiteID);
                AddParameter(command, "ShiftID", timesheets.ShiftID);
                AddParameter(command, "SupervisorID", timesheets.SupervisorID);
                AddParameter(command, "EmpCode", timesheets.EmpCode);
                AddParameter(command, "CardTime", timesheets.CardTime);
                AddParameter(command, "GLCostCode", timesheets.GLCostCode);
                AddParameter(command, "ActivityCode", timesheets.ActivityCode);
                AddParameter(command, "CostRate", timesheets.CostRate);
                AddParameter(command, "ChargeRate", timesheets.ChargeRate);
                AddParameter(command, "Cost", timesheets.Cost);
                AddParameter(command, "Comments", timesheets.Comments);
                // ID is registered as an Int32 output parameter with no input value; the database
                // fills it when SET @ID runs. A reference to it is taken before execution so its
                // value can be read afterwards.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputParameter = (IDataParameter)command.Parameters["ID"];
                connection.Open();

                // result holds the affected-row count reported for the batch and is only compared
                // with zero.
                result = command.ExecuteNonQuery();
                // Read only after ExecuteNonQuery has run the whole batch, so the output parameter
                // already holds the new row's identity. Assigning it here updates the caller's
                // object through the ref argument.
                timesheets.ID = (int)outputParameter.Value;
            }

            return (result > 0);
        }

        /// <summary>
        /// Overwrites every column except ID in the row whose ID equals timesheets.ID, using the
        /// object's current property values. Properties left at their defaults therefore replace
        /// the stored values. Returns false when no row has that ID, because zero rows are
        /// affected.
        /// </summary>
        public static bool Update(TimeSheet timesheets)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The WHERE on ID is the only thing limiting the update to one row; every other
                // column appears in the SET list.
                string sql = "UPDATE "
                             + _tableName
                             + " SET "
                             + _TimeSheetNum + "=@TimeSheetNum, "
                             + _EmployeeID + "=@EmployeeID, "
                             + _FormDate + "=@FormDate, "
                             + _JobID + "=@JobID, "
                             + _JobLocation + "=@JobLocation, "
                             + _HoursWorked + "=@HoursWorked, "
                             + _EquipmentUsedID + "=@EquipmentUsedID, "
                             + _Description + "=@Description, "
                             + _MaterialID + "=@MaterialID, "
                             + _MaterialQty + "=@MaterialQty, "
                             + _ProjectID + "=@ProjectID, "
                             + _UnitOfMeasure + "=@UnitOfMeasure, "
                             + _LinkToEquipHistory + "=@LinkToEquipHistory, "
                             + _Exported + "=@Exported, "
                             + _GPSLong + "=@GPSLong, "
                             + _GPSLat + "=@GPSLat, "
                             + _SiteID + "=@SiteID, "
                             + _ShiftID + "=@ShiftID, "
                             + _SupervisorID + "=@SupervisorID, "
                             + _EmpCode + "=@EmpCode, "
                             + _CardTime + "=@CardTime, "
                             + _GLCostCode + "=@GLCostCode, "
                             + _ActivityCode + "=@ActivityCode, "
                             + _CostRate + "=@CostRate, "
                             + _ChargeRate + "=@ChargeRate, "
                             + _Cost + "=@Cost, "
                             + _Comments + "=@Comments WHERE "
                             + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, sql);

                // ID is bound here but appears only in the WHERE clause; the remaining parameters
                // feed the SET list.
                AddParameter(command, "ID", timesheets.ID);
                AddParameter(command, "TimeSheetNum", timesheets.TimeSheetNum);
                AddParameter(command, "EmployeeID", timesheets.EmployeeID);
                AddParameter(command, "FormDate", timesheets.FormDate);
                AddParameter(command, "JobID", timesheets.JobID);
                AddParameter(command, "JobLocation", timesheets.JobLocation);
                AddParameter(command, "HoursWorked", timesheets.HoursWorked);
                AddParameter(command, "EquipmentUsedID", timesheets.EquipmentUsedID);
                AddParameter(command, "Description", timesheets.Description);
                AddParameter(command, "MaterialID", timesheets.MaterialID);
                AddParameter(command, "MaterialQty", timesheets.MaterialQty);
                AddParameter(command, "ProjectID", timesheets.ProjectID);
                AddParameter(command, "UnitOfMeasure", timesheets.UnitOfMeasure);
                AddParameter(command, "LinkToEquipHistory", timesheets.LinkToEquipHistory);
                AddParameter(command, "Exported", timesheets.Exported);
                AddParameter(command, "GPSLong", timesheets.GPSLong);
                AddParameter(command, "GPSLat", timesheets.GPSLat);
                AddParameter(command, "SiteID", timesheets.SiteID);
                AddParameter(command, "ShiftID", timesheets.ShiftID);
                AddParameter(command, "SupervisorID", timesheets.SupervisorID);
                AddParameter(command, "EmpCode", timesheets.EmpCode);
                AddParameter(command, "CardTime", timesheets.CardTime);
                AddParameter(command, "GLCostCode", timesheets.GLCostCode);
                AddParameter(command, "ActivityCode", timesheets.ActivityCode);
                AddParameter(command, "CostRate", timesheets.CostRate);
                AddParameter(command, "ChargeRate", timesheets.ChargeRate);
                AddParameter(command, "Cost", timesheets.Cost);
                AddParameter(command, "Comments", timesheets.Comments);


                connection.Open();

                result = command.ExecuteNonQuery();
            }

            return (result > 0);
        }

        /// <summary>
        /// Deletes by the object's ID only; all other properties are ignored. Returns false if no
        /// row had that ID, for example when the object was never inserted or was already deleted.
        /// </summary>
        public static bool Delete(TimeSheet timesheets)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // string.Format inserts the table and key column names; the ID value itself is
                // bound as @ID.
                string sqlCommand = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, sqlCommand);
                AddParameter(command, "ID", timesheets.ID);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            return (result > 0);
        }

        /// <summary>
        /// Removes every row in the table. Returns false when the table was already empty, because
        /// zero rows were affected, so false here does not by itself mean the call failed.
        /// </summary>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // No WHERE clause, so every row in the table is a target.
                string sqlCommand = "DELETE FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sqlCommand);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            return (result > 0);
        }

        /// <summary>
        /// Builds one TimeSheet from the reader's current row. Columns are read by name, so their
        /// order in SELECT * does not matter. Each nullable column is checked against DBNull first,
        /// and when it is NULL the property keeps whatever new TimeSheet() gave it. Non-string
        /// values are turned into text with ToString and parsed back, and both steps use the
        /// current culture.
        /// </summary>
        private static TimeSheet ToObject(IDataReader reader)
        {
            var timesheets = new TimeSheet();

            // ID has no DBNull check, so every row must have one. DBNull.ToString() returns an
            // empty string, which int.Parse rejects with a FormatException.
            timesheets.ID = int.Parse(reader[_ID].ToString());
            if (reader[_TimeSheetNum] != DBNull.Value)
            {
                timesheets.TimeSheetNum = reader[_TimeSheetNum].ToString();
            }
            if (reader[_EmployeeID] != DBNull.Value)
            {
                timesheets.EmployeeID = int.Parse(reader[_EmployeeID].ToString());
            }
            if (reader[_FormDate] != DBNull.Value)
            {
                // ToString and DateTime.Parse under the same culture round-trip to the second. The
                // default format has no sub-second part, so a stored value with 250 milliseconds
                // comes back with 0 milliseconds.
                timesheets.FormDate = DateTime.Parse(reader[_FormDate].ToString());
            }
            if (reader[_JobID] != DBNull.Value)
            {
                timesheets.JobID = int.Parse(reader[_JobID].ToString());
            }
            if (reader[_JobLocation] != DBNull.Value)
            {
                timesheets.JobLocation = reader[_JobLocation].ToString();
            }
            if (reader[_HoursWorked] != DBNull.Value)
            {
                // Decimal text round-trips exactly under one culture. A stored 7.50 becomes "7.50"
                // (or "7,50" where a comma is the decimal separator) and parses back to 7.50 with
                // its scale kept.
                timesheets.HoursWorked = decimal.Parse(reader[_HoursWorked].ToString());
            }
            // Cost is read here, out of declaration order. Because lookup is by name, the position
            // of these blocks does not matter.
            if (reader[_Cost] != DBNull.Value)
            {
                timesheets.Cost = decimal.Parse(reader[_Cost].ToString());
            }
            if (reader[_EquipmentUsedID] != DBNull.Value)
            {
                timesheets.EquipmentUsedID = int.Parse(reader[_EquipmentUsedID].ToString());
            }
            if (reader[_Description] != DBNull.Value)
            {
                timesheets.Description = reader[_Description].ToString();
            }
            if (reader[_MaterialID] != DBNull.Value)
            {
                timesheets.MaterialID = int.Parse(reader[_MaterialID].ToString());
            }
            if (reader[_MaterialQty] != DBNull.Value)
            {
                timesheets.MaterialQty = decimal.Parse(reader[_MaterialQty].ToString());
            }
            if (reader[_ProjectID] != DBNull.Value)
            {
                timesheets.ProjectID = int.Parse(reader[_ProjectID].ToString());
            }
            if (reader[_UnitOfMeasure] != DBNull.Value)
            {
                timesheets.UnitOfMeasure = reader[_UnitOfMeasure].ToString();
            }
            if (reader[_LinkToEquipHistory] != DBNull.Value)
            {
                // bool.Parse accepts only "True" or "False" (case-insensitive, surrounding
                // whitespace allowed), which is exactly what a Boolean value's ToString produces.
                // A column that came back as a number such as 1 would throw FormatException.
                timesheets.LinkToEquipHistory = bool.Parse(reader[_LinkToEquipHistory].ToString());
            }
            if (reader[_Exported] != DBNull.Value)
            {
                timesheets.Exported = bool.Parse(reader[_Exported].ToString());
            }
            if (reader[_GPSLong] != DBNull.Value)
            {
                // GPS values are stored as strings, so the column's ToString text is kept as is,
                // with no numeric parsing or culture conversion.
                timesheets.GPSLong = reader[_GPSLong].ToString();
            }
            if (reader[_GPSLat] != DBNull.Value)
            {
                timesheets.GPSLat = reader[_GPSLat].ToString();
            }
            if (reader[_SiteID] != DBNull.Value)
            {
                timesheets.SiteID = int.Parse(reader[_SiteID].ToString());
            }
            if (reader[_ShiftID] != DBNull.Value)
            {
                timesheets.ShiftID = int.Parse(reader[_ShiftID].ToString());
            }
            if (reader[_SupervisorID] != DBNull.Value)
            {
                timesheets.SupervisorID = int.Parse(reader[_SupervisorID].ToString());
            }
            if (reader[_EmpCode] != DBNull.Value)
            {
                timesheets.EmpCode = reader[_EmpCode].ToString();
            }
            if (reader[_CardTime] != DBNull.Value)
            {
                // Parsed as a decimal like the hours, quantity and rate fields, so the same
                // culture round-trip applies.
                timesheets.CardTime = decimal.Parse(reader[_CardTime].ToString());
            }
            if (reader[_GLCostCode] != DBNull.Value)
            {
                timesheets.GLCostCode = reader[_GLCostCode].ToString();
            }
            if (reader[_ActivityCode] != DBNull.Value)
            {
                timesheets.ActivityCode = reader[_ActivityCode].ToString();
            }

            if (reader[_CostRate] != DBNull.Value)
            {
                timesheets.CostRate = decimal.Parse(reader[_CostRate].ToString());
            }

            if (reader[_ChargeRate] != DBNull.Value)
            {
                timesheets.ChargeRate = decimal.Parse(reader[_ChargeRate].ToString());
            }

            if (reader[_Comments] != DBNull.Value)
            {
                // Comments, like the other text columns, is copied as its ToString text; a NULL
                // leaves the property at its default.
                timesheets.Comments = reader[_Comments].ToString();
            }

            return timesheets;
        }

        /// <summary>
        /// Returns the same instance unchanged. Every read path passes its objects through here, so
        /// per-object loading added to this method would apply to SelectById and all list reads
        /// alike.
        /// </summary>
        private static TimeSheet LoadObject(TimeSheet timesheets)
        {
            return timesheets;
        }

        /// <summary>
        /// Builds a new list by passing each item through LoadObject in the original order; an
        /// empty input yields an empty list. Because LoadObject returns its argument, the list
        /// holds the same TimeSheet references, not copies.
        /// </summary>
        private static List<TimeSheet> LoadObjects(List<TimeSheet> timesheetss)
        {
            var timesheetsObjects = new List<TimeSheet>();

            foreach (var item in timesheetss)
            {
                timesheetsObjects.Add(TimeSheets.LoadObject(item));
            }

            return timesheetsObjects;
        }
    }
}
