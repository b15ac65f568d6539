using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data.SqlClient;


namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static data access for the Roster table. Every method opens its own connection, inside a
    /// using block, for a single command. Identifiers are built only from fixed constants, enum
    /// names, or values that pass CheckOperator and CheckSelect; all data values go through
    /// parameters.
    /// </summary>
    public class Rosters : DataAccessObject
    {
        #region Private strings for writing database SQL command text
        private static string _tableName = "Roster";
        private static string _ID = "ID";
        private static string _RosterName = "RosterName"; 
        private static string _RosterDate = "RosterDate"; 
        private static string _EmployeeID = "EmployeeID"; 
        private static string _ShiftID = "ShiftID"; 
        private static string _CrewID = "CrewID"; 
        private static string _StartTime = "StartTime"; 
        private static string _EndTime = "EndTime"; 
        private static string _Label = "Label"; 
        private static string _Subject = "Subject"; 
        private static string _Description = "Description"; 
        private static string _Status = "Status"; 
        private static string _Location = "Location"; 
        private static string _AllDay = "AllDay"; 
        private static string _EventType = "EventType"; 
        private static string _RecurrenceInfo = "RecurrenceInfo"; 
        private static string _ReminderInfo = "ReminderInfo"; 
        private static readonly string[] _operators = { "=", "!=", "<>", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };
        #endregion

        #region Selection Methods
           
        /// <summary>
        /// Returns Roster objects that matches all the rows in the table.
        /// </summary>        
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectAll()
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The whole table is read into memory before LoadObjects runs; an empty table
                // gives an empty list, never null.
                string query = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }

        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary> 
        /// <param name="id">ID</param>        
        /// <returns>Roster object that is a match to search criterion.</returns>
        public static Roster SelectById(int id)
        {

            Roster roster = new Roster();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);

                // The name is given without "@" while other calls use "@value". AddParameter must
                // accept both forms for the command text to bind.
                Rosters.AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    roster = Rosters.ToObject(reader);
                }
            }

            // The Roster starts with its default ID, so an ID still at zero or below means no row
            // matched, and null is returned instead of an empty object. If more than one row
            // matched, the last one read is kept.
            if (roster.ID > 0)
            {
                return Rosters.LoadObject(roster);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="fieldName">fieldName parameter of RosterFields data type.</param> 
        /// <param name="value">System.object value containing the data to search.</param>        
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectBy(RosterFields fieldName, System.Object value)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                // fieldName comes from the RosterFields enum, so its ToString gives the column
                // name. It must stay identical to a real column, since it is not checked against
                // the column list.
                string query = "SELECT * FROM " +
                    _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }

        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="fieldName">fieldName parameter of RosterFields data type.</param>
        /// <param name="operatorType">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value">System.object value containing the data to search.</param>        
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectBy(RosterFields fieldName, string operatorType, System.Object value)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string query = "SELECT * FROM " +
                    _tableName + " WHERE " +
                    fieldName.ToString() + " " + Rosters.CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }


        /// <summary>
        /// Returns the earliest date (isEnd false) or the latest date (isEnd true) of the
        /// employee's entries in the named roster. Entries whose ShiftID equals shiftID are
        /// excluded because the filter is "!=", not "=". If no row matches, the result stays
        /// DateTime.MinValue, and callers must test for that.
        /// </summary>
        public static DateTime SelectRosterDate(int employeeID, int shiftID, string rosterName,bool isEnd)
        {
            DateTime rosterDate = new DateTime();
            // orderType is only ever "ASC" or "DESC", which is why it can be appended to the SQL
            // without a parameter.
            string orderType = "ASC";
            if (isEnd)
            {
                orderType = "DESC";            
            }
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT TOP 1 RosterDate FROM " +
                    _tableName + " WHERE EmployeeID=@EmpID and ShiftID!=@ShiftID and RosterName=@RosterName " +
                    "ORDER BY RosterDate " + orderType ;

                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@EmpID", employeeID);
                Rosters.AddParameter(command, "@ShiftID", shiftID);
                Rosters.AddParameter(command, "@RosterName", rosterName);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    if (reader[_RosterDate] != System.DBNull.Value)
                    {
                        // The value is converted to text and parsed back, so it goes through the
                        // current culture's date format in both directions.
                        rosterDate = DateTime.Parse(reader[_RosterDate].ToString());
                    }

                }
            }
            return rosterDate;
        }

        /// <summary>
        /// Returns the distinct roster names.
        /// </summary>        
        /// <returns>List of roster names.</returns>
        public static List<string> SelectDistinctRosterName()
        {
            List<string> rosterNames = new List<string>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // NULL names are skipped below, so the list contains only non-null names. SQL
                // DISTINCT already removes duplicates, and its case handling follows the column's
                // collation.
                string query = "SELECT distinct RosterName FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, query);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    if (reader[_RosterName] != System.DBNull.Value)
                    {
                        rosterNames.Add(reader[_RosterName].ToString());
                    }
                }
            }
            return rosterNames;
        }


        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="fieldName1">fieldName parameter of RosterFields data type.</param>
        /// <param name="operatorType1">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value1">object value containing the data to search.</param> 
        /// <param name="fieldName2">fieldName parameter of RosterFields data type.</param>      
        /// <param name="value2">object value containing the data to search.</param> 
        /// <param name="value3">object value containing the data to search.</param> 
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectBetween(RosterFields fieldName1, string operatorType1, System.Object value1, RosterFields fieldName2,System.Object value2, System.Object value3)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                // Both BETWEEN bounds are inclusive in SQL. For example, value2 = 1 Jan and value3
                // = 7 Jan on a date column covers all seven days. If value2 is greater than
                // value3, no rows are returned.
                string query = "SELECT * FROM " +
                    _tableName + " WHERE " +
                    fieldName1.ToString() + " " + Rosters.CheckOperator(operatorType1) + " @value1" +
                    " AND " + fieldName2.ToString() +
                    " BETWEEN " +
                    "@value2" + " AND " + "@value3";
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value1", value1);
                Rosters.AddParameter(command, "@value2", value2);
                Rosters.AddParameter(command, "@value3", value3);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }
        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="select">Column names separated by comma</param>  
        /// <param name="fieldName">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value">object value containing the data to search.</param>        
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectDynamic(string select, RosterFields fieldName, string operatorType, System.Object value)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string query = "SELECT " + Rosters.CheckSelect(select) + " FROM " +
                    _tableName + " WHERE " +
                    fieldName.ToString() + " " + Rosters.CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }

        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="select">Column names separated by comma</param>  
        /// <param name="fieldName1">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType1">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value1">object value containing the data to search.</param> 
        /// <param name="fieldName2">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType2">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value2">object value containing the data to search.</param>  
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectDynamic(string select, RosterFields fieldName1, string operatorType1, System.Object value1, RosterFields fieldName2, string operatorType2, System.Object value2)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                // All conditions are joined with AND, so a row must satisfy every comparison to be
                // returned.
                string query = "SELECT " + Rosters.CheckSelect(select) + " FROM " +
                    _tableName + " WHERE " +
                    fieldName1.ToString() + " " + Rosters.CheckOperator(operatorType1) + " @value1" +
                    " AND " + fieldName2.ToString() + " " + Rosters.CheckOperator(operatorType2) + " @value2"; 
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value1", value1);
                Rosters.AddParameter(command, "@value2", value2);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }

        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="select">Column names separated by comma</param>  
        /// <param name="fieldName1">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType1">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value1">object value containing the data to search.</param> 
        /// <param name="fieldName2">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType2">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value2">object value containing the data to search.</param>  
        /// <param name="fieldName3">fieldName parameter of RosterFields data type.</param> 
        /// <param name="operatorType3">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value3">object value containing the data to search.</param>  
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectDynamic(string select, RosterFields fieldName1, string operatorType1, System.Object value1, RosterFields fieldName2, string operatorType2, System.Object value2, RosterFields fieldName3, string operatorType3, System.Object value3)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string query = "SELECT " + Rosters.CheckSelect(select) + " FROM " +
                    _tableName + " WHERE " +
                    fieldName1.ToString() + " " + Rosters.CheckOperator(operatorType1) + " @value1" +
                    " AND " + fieldName2.ToString() + " " + Rosters.CheckOperator(operatorType2) + " @value2 AND " +
                    fieldName3.ToString() + " " + Rosters.CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value1", value1);
                Rosters.AddParameter(command, "@value2", value2);
                Rosters.AddParameter(command, "@value3", value3);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }




        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="fieldName">fieldName parameter of RosterFields data type.</param>
        /// <param name="value">System.object value containing the data to search.</param>        
        /// <param name="sortField">RosterFields parameter to sort by</param>
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectBy(RosterFields fieldName, System.Object value, RosterFields sortField)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                // The sort is always ascending, on the column named by the sortField enum value.
                string query = "SELECT * FROM " +
                    _tableName + " WHERE " + fieldName.ToString() +
                    " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }
        /// <summary>
        /// Returns Roster objects that matches the search criterion.
        /// </summary>
        /// <param name="fieldName">fieldName parameter of RosterFields data type.</param>
        /// <param name="operatorType">operatorType as a string. Could be =, !=, like, not like, >, <, etc.</param>
        /// <param name="value">System.object value containing the data to search.</param>        
        /// <param name="sortField">RosterFields parameter to sort by</param>
        /// <returns>List of Roster Objects.</returns>
        public static List<Roster> SelectBy(RosterFields fieldName, string operatorType, System.Object value, RosterFields sortField)
        {
            List<Roster> rosters = new List<Roster>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string query = "SELECT * FROM " +
                    _tableName + " WHERE " + fieldName.ToString() + " "
                    + Rosters.CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);

                Rosters.AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    rosters.Add(Rosters.ToObject(reader));
                }
            }

            return Rosters.LoadObjects(rosters);
        }
        #endregion

        #region Persitance Methods

        /// <summary>
        /// Insert a record into Roster
        /// </summary>         
        /// <param name="roster">Roster object to insert. Will be updated with @@Identity</param>
        /// <returns>Returns true if insert is successfull</returns>
        public static bool Insert(ref Roster roster)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "INSERT INTO " + _tableName + " (" +
                        _RosterName + ", " + 
                        _RosterDate + ", " + 
                        _EmployeeID + ", " + 
                        _ShiftID + ", " + 
                        _CrewID + ", " + 
                        _StartTime + ", " + 
                        _EndTime + ", " + 
                        _Label + ", " + 
                        _Subject + ", " + 
                        _Description + ", " + 
                        _Status + ", " + 
                        _Location + ", " + 
                        _AllDay + ", " + 
                        _EventType + ", " + 
                        _RecurrenceInfo + ", " + 
                        _ReminderInfo + ") VALUES (" +
                        "@RosterName, @RosterDate, @EmployeeID, @ShiftID, @CrewID, @StartTime, @EndTime, @Label, @Subject, @Description, @Status, @Location, @AllDay, @EventType, @RecurrenceInfo, @ReminderInfo) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, query);

                Rosters.AddParameter(cmd, "RosterName", roster.RosterName);
                Rosters.AddParameter(cmd, "RosterDate", roster.RosterDate);
                Rosters.AddParameter(cmd, "EmployeeID", roster.EmployeeID);
                Rosters.AddParameter(cmd, "ShiftID", roster.ShiftID);
                Rosters.AddParameter(cmd, "CrewID", roster.CrewID);
                Rosters.AddParameter(cmd, "StartTime", roster.StartTime);
                Rosters.AddParameter(cmd, "EndTime", roster.EndTime);
                Rosters.AddParameter(cmd, "Label", roster.Label);
                Rosters.AddParameter(cmd, "Subject", roster.Subject);
                Rosters.AddParameter(cmd, "Description", roster.Description);
                Rosters.AddParameter(cmd, "Status", roster.Status);
                Rosters.AddParameter(cmd, "Location", roster.Location);
                Rosters.AddParameter(cmd, "AllDay", roster.AllDay);
                Rosters.AddParameter(cmd, "EventType", roster.EventType);
                Rosters.AddParameter(cmd, "RecurrenceInfo", roster.RecurrenceInfo);
                Rosters.AddParameter(cmd, "ReminderInfo", roster.ReminderInfo);
                                
                // ID is an output parameter filled by SET @ID = SCOPE_IDENTITY() in the same
                // batch. SCOPE_IDENTITY returns only the identity from this insert, not one
                // produced by a trigger.
                Rosters.AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output); 
                IDataParameter IDParameter = (IDataParameter)cmd.Parameters["ID"];

                connection.Open();
                result = cmd.ExecuteNonQuery();
                // The cast fails if the output value is DBNull, which happens when no identity was
                // produced. The caller's Roster is updated through ref, so the new ID is visible
                // after the call.
                roster.ID = (int)IDParameter.Value;
                
            }

            // ExecuteNonQuery returns the affected row count, so true means the INSERT wrote at
            // least one row.
            return result>0 ? true: false;
        }

        /// <summary>
        /// Updates record into Roster table whose identity matches the Roster object passed.
        /// </summary>         
        /// <param name="roster">Roster object to update.</param>
        /// <returns>Returns true if record is updated successfully</returns>
        public static bool Update(Roster roster)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " +
                        _RosterName + "=@RosterName, " +
                        _RosterDate + "=@RosterDate, " +
                        _EmployeeID + "=@EmployeeID, " +
                        _ShiftID + "=@ShiftID, " +
                        _CrewID + "=@CrewID, " +
                        _StartTime + "=@StartTime, " +
                        _EndTime + "=@EndTime, " +
                        _Label + "=@Label, " +
                        _Subject + "=@Subject, " +
                        _Description + "=@Description, " +
                        _Status + "=@Status, " +
                        _Location + "=@Location, " +
                        _AllDay + "=@AllDay, " +
                        _EventType + "=@EventType, " +
                        _RecurrenceInfo + "=@RecurrenceInfo, " +
                        _ReminderInfo + "=@ReminderInfo" +
                       " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(connection, query);

                // Every column is overwritten from the object, so fields left unset on roster
                // overwrite the stored values with the object's current values. If no row has this
                // ID, zero rows are affected and the method returns false.
                Rosters.AddParameter(cmd, "ID", roster.ID);
                Rosters.AddParameter(cmd, "RosterName", roster.RosterName);
                Rosters.AddParameter(cmd, "RosterDate", roster.RosterDate);
                Rosters.AddParameter(cmd, "EmployeeID", roster.EmployeeID);
                Rosters.AddParameter(cmd, "ShiftID", roster.ShiftID);
                Rosters.AddParameter(cmd, "CrewID", roster.CrewID);
                Rosters.AddParameter(cmd, "StartTime", roster.StartTime);
                Rosters.AddParameter(cmd, "EndTime", roster.EndTime);
                Rosters.AddParameter(cmd, "Label", roster.Label);
                Rosters.AddParameter(cmd, "Subject", roster.Subject);
                Rosters.AddParameter(cmd, "Description", roster.Description);
                Rosters.AddParameter(cmd, "Status", roster.Status);
                Rosters.AddParameter(cmd, "Location", roster.Location);
                Rosters.AddParameter(cmd, "AllDay", roster.AllDay);
                Rosters.AddParameter(cmd, "EventType", roster.EventType);
                Rosters.AddParameter(cmd, "RecurrenceInfo", roster.RecurrenceInfo);
                Rosters.AddParameter(cmd, "ReminderInfo", roster.ReminderInfo);

                connection.Open();
                result = cmd.ExecuteNonQuery();
                
            }

            return result>0 ? true: false;
        }
        /// <summary>
        /// Delete record from Roster table whose identity matches the Roster object passed.
        /// </summary>         
        /// <param name="roster">Roster object to delete.</param>
        /// <returns>Returns true if record is deleted successfully</returns>
        public static bool Delete(Roster roster)
        {

            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The delete is matched only on roster.ID; the other fields of the object are
                // ignored.
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, query);

                Rosters.AddParameter(cmd, "ID", roster.ID);

                connection.Open();
                result = cmd.ExecuteNonQuery();
                
            }

            return result>0 ? true: false;
        }

        #endregion

        #region Common Data Layer Methods
        private static string CheckOperator(string operatorType)
        {
            // Collapses runs of whitespace to one space so that "NOT   LIKE" or "not\tlike"
            // normalise to "NOT LIKE" before the lookup; a null operator becomes empty and is then
            // rejected by the check below.
            string op = operatorType == null ? string.Empty :
                string.Join(" ", operatorType.Split(new char[] { ' ', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries));
            // The operator text is spliced straight into the SQL, so only the fixed list in
            // _operators is accepted. The match ignores case, so "like" passes and is returned in
            // the caller's casing, which SQL Server accepts.
            if (!_operators.Contains(op, StringComparer.OrdinalIgnoreCase))
                throw new ArgumentException("Unsupported operator: " + operatorType, "operatorType");
            return op;
        }

        /// <summary>
        /// The column list is spliced into the SQL text, so every comma-separated entry must be "*"
        /// or one of the known Roster columns, optionally wrapped in square brackets. For example
        /// "[ID], RosterName" passes, while "ID AS X" or "dbo.ID" throws.
        /// </summary>
        private static string CheckSelect(string select)
        {
            string[] columns = { _ID, _RosterName, _RosterDate, _EmployeeID, _ShiftID, _CrewID, _StartTime, _EndTime,
                _Label, _Subject, _Description, _Status, _Location, _AllDay, _EventType, _RecurrenceInfo, _ReminderInfo };
            // A null or empty list would produce "SELECT  FROM", so it is rejected here rather
            // than left to fail in the database.
            if (string.IsNullOrEmpty(select))
                throw new ArgumentException("No columns given.", "select");
            foreach (string part in select.Split(','))
            {
                string column = part.Trim();
                // The length test keeps a lone "[" from passing StartsWith and EndsWith and then
                // being cut to a negative-length substring.
                if (column.Length > 1 && column.StartsWith("[") && column.EndsWith("]"))
                    column = column.Substring(1, column.Length - 2);
                if (column != "*" && !columns.Contains(column, StringComparer.OrdinalIgnoreCase))
                    throw new ArgumentException("Unknown column: " + part, "select");
            }
            // Only each entry is validated; the original string, with its own spacing and
            // brackets, is what goes into the query.
            return select;
        }

        /// <summary>
        /// ToObject(IDataReader reader): Reads data from database
        /// and returns a Roster object.
        /// </summary> 
        /// <param name="reader">IDataReader with Roster records in it.</param>       
        /// <returns>Returns a Roster object.</returns>
        private static Roster ToObject(IDataReader reader)
        {
            Roster roster = new Roster();

            // Only columns present in the reader are read, so a SelectDynamic column list may name
            // any subset of the columns; properties for absent columns keep their defaults. ID is
            // read without a DBNull check, so every row that carries the ID column must have it set.
            HashSet<string> fields = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < reader.FieldCount; i++)
                fields.Add(reader.GetName(i));
            if (fields.Contains(_ID))
                roster.ID = Int32.Parse(reader[_ID].ToString());
            if (fields.Contains(_RosterName) && reader[_RosterName] != System.DBNull.Value)
                roster.RosterName = reader[_RosterName].ToString();
            if (fields.Contains(_RosterDate) && reader[_RosterDate] != System.DBNull.Value)
                roster.RosterDate = DateTime.Parse(reader[_RosterDate].ToString());
            if (fields.Contains(_EmployeeID) && reader[_EmployeeID] != System.DBNull.Value)
                roster.EmployeeID = Int32.Parse(reader[_EmployeeID].ToString());
            if (fields.Contains(_ShiftID) && reader[_ShiftID] != System.DBNull.Value)
                roster.ShiftID = Int32.Parse(reader[_ShiftID].ToString());
            if (fields.Contains(_CrewID) && reader[_CrewID] != System.DBNull.Value)
                roster.CrewID = Int32.Parse(reader[_CrewID].ToString());
            if (fields.Contains(_StartTime) && reader[_StartTime] != System.DBNull.Value)
                roster.StartTime = DateTime.Parse(reader[_StartTime].ToString());
            if (fields.Contains(_EndTime) && reader[_EndTime] != System.DBNull.Value)
                roster.EndTime = DateTime.Parse(reader[_EndTime].ToString());
            if (fields.Contains(_Label) && reader[_Label] != System.DBNull.Value)
                roster.Label = Int32.Parse(reader[_Label].ToString());
            if (fields.Contains(_Subject) && reader[_Subject] != System.DBNull.Value)
                roster.Subject = reader[_Subject].ToString();
            if (fields.Contains(_Description) && reader[_Description] != System.DBNull.Value)
                roster.Description = reader[_Description].ToString();
            if (fields.Contains(_Status) && reader[_Status] != System.DBNull.Value)
                roster.Status = Int32.Parse(reader[_Status].ToString());
            if (fields.Contains(_Location) && reader[_Location] != System.DBNull.Value)
                roster.Location = reader[_Location].ToString();
            // bool.Parse needs "True" or "False"; a bit column comes back as a boolean whose
            // ToString gives exactly that, but a numeric column would throw here.
            if (fields.Contains(_AllDay) && reader[_AllDay] != System.DBNull.Value)
                roster.AllDay = bool.Parse(reader[_AllDay].ToString());
            if (fields.Contains(_EventType) && reader[_EventType] != System.DBNull.Value)
                roster.EventType = Int32.Parse(reader[_EventType].ToString());
            if (fields.Contains(_RecurrenceInfo) && reader[_RecurrenceInfo] != System.DBNull.Value)
                roster.RecurrenceInfo = reader[_RecurrenceInfo].ToString();
            if (fields.Contains(_ReminderInfo) && reader[_ReminderInfo] != System.DBNull.Value)
                roster.ReminderInfo = reader[_ReminderInfo].ToString();
           

            return roster;

        }
        /// <summary>
        /// LoadObject(Roster roster): This function can be used to load any 
        /// other data related to this object from other classes.
        /// </summary> 
        /// <param name="roster">Roster object containing data.</param>
        /// <returns>Returns a Roster object.</returns>
        private static Roster LoadObject(Roster roster)
        {
            return roster;

        }

        /// <summary>
        /// LoadObject(List<Roster> rosters): This function can be used to load any 
        /// other data related to this object from other classes.
        /// </summary> 
        /// <param name="rosters">List<Roster> object containing Roster objects.</param>
        /// <returns>Returns a list of Roster objects.</returns>

        private static List<Roster> LoadObjects(List<Roster> rosters)
        {
            List<Roster> tmpRosters = new List<Roster>();
            foreach (Roster roster in rosters)
            {
                tmpRosters.Add(LoadObject(roster));
            }

            return tmpRosters;

        }
        #endregion

    }
}
