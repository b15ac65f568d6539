/*
 * Reads and writes rows of the TimeCards table as TimeCard objects through static methods. Every
 * query opens its own connection from DataConnection, runs one command and disposes the connection
 * when the using block ends. The read methods build SELECT text from the table and column names
 * below, bind the filter value as a parameter, map each row with ToObject and pass the list
 * through LoadObjects. Insert, Update and Delete bind TimeCard properties to named parameters and
 * report success as a nonzero row count, with Insert also copying the database-generated ID back
 * into the caller's object.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static, so callers never create an instance; AddParameter and CheckOperator
    /// are not declared in this class, so they come from DataAccessObject or its ancestors.
    /// </summary>
    public class TimeCards:DataAccessObject
    {
        #region Fields

        /// <summary>
        /// Table name put into every SQL statement this class builds.
        /// </summary>
        static string _tableName = "TimeCards";

        /// <summary>
        /// Column names used both to build SQL text and to look up values in ToObject, so each must
        /// match a real column in the table.
        /// </summary>
        static string _ID = "ID";
        static string _EmpID = "EmpID";
        static string _EmpCode = "EmpCode";
        static string _CardDate = "CardDate";
        static string _GLCostCode = "GLCostCode";
        static string _ActivityCode = "ActivityCode";
        static string _Description = "Description";
        static string _CardTime = "CardTime";
        static string _CostRate = "CostRate";
        static string _ChargeRate = "ChargeRate";
        static string _JobID = "JobID";
        static string _LocationID = "LocationID";
        static string _HoursWorked = "HoursWorked";
        static string _EquipmentID = "EquipmentID";
        static string _MaterialID = "MaterialID";
        static string _MaterialQty = "MaterialQty";
        static string _Exported = "Exported";

        #endregion

        #region Methods

        /// <summary>
        /// Selects all TimeCards.
        /// </summary>
        /// <returns>
        /// A <see cref="List<TimeCard>"/>
        /// </returns>
        public static List<TimeCard> SelectAll()
        {
            // Every row of the table is loaded into memory; an empty table yields an empty list,
            // not null.
            var timecards = new List<TimeCard>();
            using(IDbConnection cn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cn, sql);

                // The command is created on a closed connection and opened only just before
                // execution; the using block closes it afterwards, also when an exception is
                // thrown.
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                    timecards.Add(ToObject(reader));
                }
            }
            // The raw rows go through LoadObjects, so every read path returns objects handled the
            // same way.
            return LoadObjects(timecards);
        }
        /// <summary>
        /// Selects a TimeCard by a given ID.
        /// </summary>        
        /// <returns><see cref="TimeCards"/></returns>
        public static TimeCard SelectById(int id)
        {
            // Placeholder that survives when no row matches, so the ID test below can tell "not
            // found" apart from a loaded row.
            var timecard = new TimeCard();
            using(IDbConnection cn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ID is expected to be unique, but if several rows came back the last one read
                // would win.
                while(reader.Read())
                {
                    timecard = ToObject(reader);
                }
            }
            // Returns null when the query found nothing or the row's ID is zero or negative;
            // otherwise the row passes through LoadObject.
            return (timecard.ID > 0) ? LoadObject(timecard) : null;
        }
        
        /// <summary>
        /// Selects TimeCards by given criteria
        /// </summary>
        /// <param name="fieldName">The name of the field to filter</param>
        /// <param name="value">The value of the field to filter</param>
        /// <returns><see cref="List<TimeCard>;"/></returns>
        public static List<TimeCard> SelectBy(Constants.TimeCardFields fieldName, object value)
        {
            var timecards = new List<TimeCard>();
            using(IDbConnection cn = DataConnection.Connection())
            {
                // Concatenating the enum uses its member name as the column name; a member named
                // JobID would give "SELECT * FROM TimeCards WHERE JobID = @value". Only the value
                // is sent as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);

                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                    timecards.Add(ToObject(reader));
                }
            }
            return LoadObjects(timecards);
        }

        /// <summary>
        /// Selects TimeCards by a fieldName, with the possibility of using greater than or less than operators
        /// </summary>
        /// <param name="fieldName">The name of the field to filter</param>
        /// <param name="operatorType">Can be =, greater than, or less than</param>
        /// <param name="value">The value of the field to filter</param>
        /// <returns><see cref="List<TimeCard>;"/></returns>
        public static List<TimeCard> SelectBy(Constants.TimeCardFields fieldName, string operatorType, object value)
        {
            var timecards = new List<TimeCard>();
            using(IDbConnection cn = DataConnection.Connection())
            {
                // The text returned by CheckOperator sits between the column and the parameter,
                // for example "WHERE CardDate > @value"; the compared value is still bound as a
                // parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);

                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                    timecards.Add(ToObject(reader));
                }
            }
            return LoadObjects(timecards);
        }

        /// <summary>
        /// Selects TimeCards by given a given fieldname and value, sorting the results by a given sortField value
        /// </summary>
        /// <param name="fieldName">The field name that will be used to filter the results</param>
        /// <param name="value">The value used to filter the results</param>
        /// <param name="sortField">The field used to sort the results of the query</param>
        /// <returns><see cref="List<TimeCard>;"/></returns>
        public static List<TimeCard> SelectBy(Constants.TimeCardFields fieldName, object value, Constants.TimeCardFields sortField)
        {
            var timecards = new List<TimeCard>();
            using(IDbConnection cn = DataConnection.Connection())
            {
                // The sort column is also the enum member name, and with no ASC or DESC the
                // database sorts in ascending order.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);

                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                    timecards.Add(ToObject(reader));
                }
            }
            return LoadObjects(timecards);
        }

        /// <summary>
        /// Selects TimeCards by a fieldName, with the possibility of using greater than or less than operators and sorting the results by a given sortField value
        /// </summary>
        /// <param name="fieldName">The name of the field to filter</param>
        /// <param name="operatorType">=, greater than, or less than</param>
        /// <param name="value">The value of the field to filter</param>
        /// <param name="sortField">The field used to sort the results of the query</param>
        /// <returns><see cref="List<TimeCard>;"/></returns>
        public static List<TimeCard> SelectBy(Constants.TimeCardFields fieldName, string operatorType, object value, Constants.TimeCardFields sortField)
        {
            var timecards = new List<TimeCard>();
            using(IDbConnection cn = DataConnection.Connection())
            {
                // Same filter as the operator overload, with the ORDER BY clause appended.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);

                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                    timecards.Add(ToObject(reader));
                }
            }
            return LoadObjects(timecards);
        }

        /// <summary>
        /// Inserts a TimeCard into the database.
        /// </summary>
        /// <returns>
        /// A <see cref="Boolean"/>
        /// </returns>
        public static Boolean Insert(ref TimeCard timecard)
        {
            // Stays zero if execution throws before assigning, but an exception leaves the method
            // anyway, so the false return is reached only through a zero row count.
            int result = 0;
            using(IDbConnection cn = DataConnection.Connection())
            {
                // ID is left out of the column list because the database generates it; the batch
                // then stores SCOPE_IDENTITY(), the identity created in this scope, into the
                // output parameter @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _EmpID + ", " + _EmpCode + ", " + _CardDate + ", " + _GLCostCode + ", " + _ActivityCode + ", " + _Description + ", " + _CardTime + ", " + _CostRate + ", " + _ChargeRate + ", " + _JobID + ", " + _LocationID + ", " + _HoursWorked + ", " + _EquipmentID + ", " + _MaterialID + ", " + _MaterialQty + ", " + _Exported + ") VALUES (@EmpID, @EmpCode, @CardDate, @GLCostCode, @ActivityCode, @Description, @CardTime, @CostRate, @ChargeRate, @JobID, @LocationID, @HoursWorked, @EquipmentID, @MaterialID, @MaterialQty, @Exported) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "EmpID", timecard.EmpID);
                AddParameter(cmd, "EmpCode", timecard.EmpCode);
                AddParameter(cmd, "CardDate", timecard.CardDate);
                AddParameter(cmd, "GLCostCode", timecard.GLCostCode);
                AddParameter(cmd, "ActivityCode", timecard.ActivityCode);
                AddParameter(cmd, "Description", timecard.Description);
                AddParameter(cmd, "CardTime", timecard.CardTime);
                AddParameter(cmd, "CostRate", timecard.CostRate);
                AddParameter(cmd, "ChargeRate", timecard.ChargeRate);
                AddParameter(cmd, "JobID", timecard.JobID);
                AddParameter(cmd, "LocationID", timecard.LocationID);
                AddParameter(cmd, "HoursWorked", timecard.HoursWorked);
                AddParameter(cmd, "EquipmentID", timecard.EquipmentID);
                AddParameter(cmd, "MaterialID", timecard.MaterialID);
                AddParameter(cmd, "MaterialQty", timecard.MaterialQty);
                AddParameter(cmd, "Exported", timecard.Exported);
                // Declared as an Int32 output parameter with no input value, so the database fills
                // it while the batch runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its value can be read after
                // ExecuteNonQuery returns.
                IDataParameter newFolderID = (IDataParameter)cmd.Parameters["ID"];

                cn.Open();
                result = cmd.ExecuteNonQuery();
                // The generated ID is written into the caller's object, which is why the parameter
                // is passed by ref; the int cast throws if the output value came back as DBNull.
                timecard.ID = (int)newFolderID.Value;
            }
            // True when the insert reported at least one affected row.
            return (result > 0);
        }
        /// <summary>
        /// Updates a TimeCard.
        /// </summary>
        /// <returns>
        /// A <see cref="Boolean"/>
        /// </returns>
        public static Boolean Update(TimeCard timecard)
        {
            int result = 0;
            using(IDbConnection cn = DataConnection.Connection())
            {
                // Every column except ID is overwritten, so properties the caller left unset
                // replace stored values with the TimeCard defaults.
                string sql = "UPDATE " + _tableName + " SET " + _EmpID + "=@EmpID, " + _EmpCode + "=@EmpCode, " + _CardDate + "=@CardDate, " + _GLCostCode + "=@GLCostCode, " + _ActivityCode + "=@ActivityCode, " + _Description + "=@Description, " + _CardTime + "=@CardTime, " + _CostRate + "=@CostRate, " + _ChargeRate + "=@ChargeRate, " + _JobID + "=@JobID, " + _LocationID + "=@LocationID, " + _HoursWorked + "=@HoursWorked, " + _EquipmentID + "=@EquipmentID, " + _MaterialID + "=@MaterialID, " + _Exported + "=@Exported, " + _MaterialQty + "=@MaterialQty WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                // ID only selects the row in the WHERE clause and is never changed.
                AddParameter(cmd, "ID", timecard.ID);
                AddParameter(cmd, "EmpID", timecard.EmpID);
                AddParameter(cmd, "EmpCode", timecard.EmpCode);
                AddParameter(cmd, "CardDate", timecard.CardDate);
                AddParameter(cmd, "GLCostCode", timecard.GLCostCode);
                AddParameter(cmd, "ActivityCode", timecard.ActivityCode);
                AddParameter(cmd, "Description", timecard.Description);
                AddParameter(cmd, "CardTime", timecard.CardTime);
                AddParameter(cmd, "CostRate", timecard.CostRate);
                AddParameter(cmd, "ChargeRate", timecard.ChargeRate);
                AddParameter(cmd, "JobID", timecard.JobID);
                AddParameter(cmd, "LocationID", timecard.LocationID);
                AddParameter(cmd, "HoursWorked", timecard.HoursWorked);
                AddParameter(cmd, "EquipmentID", timecard.EquipmentID);
                AddParameter(cmd, "MaterialID", timecard.MaterialID);
                AddParameter(cmd, "MaterialQty", timecard.MaterialQty);
                AddParameter(cmd, "Exported", timecard.Exported);

                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // False when no row has the given ID, because zero rows are affected.
            return (result > 0);
        }
        /// <summary>
        /// Deletes a TimeCard.
        /// </summary>
        /// <returns>
        /// A <see cref="Boolean"/>
        /// </returns>
        public static Boolean Delete(TimeCard timecard)
        {
            int result = 0;
            using(IDbConnection cn = DataConnection.Connection())
            {
                // Only the ID of the passed object matters; its other properties are ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", timecard.ID);

                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // False when the ID no longer exists or was never saved.
            return (result > 0);
        }

        /// <summary>
        /// Builds one TimeCard from the reader's current row, reading each column by name and
        /// converting it through its string form.
        /// </summary>
        private static TimeCard ToObject(IDataReader reader)
        {
            TimeCard timecard = new TimeCard();
            // ID is read without a DBNull check; a null ID would turn into an empty string and
            // int.Parse would throw FormatException.
            timecard.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is checked first, so a database null leaves that property at
            // the value a new TimeCard starts with instead of failing to parse.
            if (reader[_EmpID] != DBNull.Value)
                timecard.EmpID = int.Parse(reader[_EmpID].ToString());
            if (reader[_EmpCode] != DBNull.Value)
                timecard.EmpCode = reader[_EmpCode].ToString();
            if (reader[_CardDate] != DBNull.Value)
                timecard.CardDate = DateTime.Parse(reader[_CardDate].ToString());
            if (reader[_GLCostCode] != DBNull.Value)
                timecard.GLCostCode = reader[_GLCostCode].ToString();
            if (reader[_ActivityCode] != DBNull.Value)
                timecard.ActivityCode = reader[_ActivityCode].ToString();
            if (reader[_Description] != DBNull.Value)
                timecard.Description = reader[_Description].ToString();
            if (reader[_CardTime] != DBNull.Value)
                timecard.CardTime = decimal.Parse(reader[_CardTime].ToString());
            if (reader[_CostRate] != DBNull.Value)
                timecard.CostRate = decimal.Parse(reader[_CostRate].ToString());
            if (reader[_ChargeRate] != DBNull.Value)
                timecard.ChargeRate = decimal.Parse(reader[_ChargeRate].ToString());
            if (reader[_JobID] != DBNull.Value)
                timecard.JobID = int.Parse(reader[_JobID].ToString());
            if (reader[_LocationID] != DBNull.Value)
                timecard.LocationID = int.Parse(reader[_LocationID].ToString());
            if (reader[_HoursWorked] != DBNull.Value)
                timecard.HoursWorked = decimal.Parse(reader[_HoursWorked].ToString());
            if (reader[_EquipmentID] != DBNull.Value)
                timecard.EquipmentID = int.Parse(reader[_EquipmentID].ToString());
            if (reader[_MaterialID] != DBNull.Value)
                timecard.MaterialID = int.Parse(reader[_MaterialID].ToString());
            if (reader[_MaterialQty] != DBNull.Value)
                timecard.MaterialQty = decimal.Parse(reader[_MaterialQty].ToString());
            // A bit column's bool prints as "True" or "False", which Boolean.Parse accepts; other
            // text would throw FormatException.
            if (reader[_Exported] != DBNull.Value)
                timecard.Exported = Boolean.Parse(reader[_Exported].ToString());
            return timecard;
        }
        /// <summary>
        /// Returns the same instance unchanged; it is the single step that every object returned by
        /// the select methods passes through.
        /// </summary>
        private static TimeCard LoadObject(TimeCard timecard)
        {
            return timecard;
        }
        /// <summary>
        /// Builds a new list holding the same TimeCard objects in the same order, each passed
        /// through LoadObject; an empty input gives an empty list.
        /// </summary>
        private static List<TimeCard> LoadObjects(List<TimeCard> timecards)
        {
            List<TimeCard> objectsToReturn = new List<TimeCard>();
            foreach(TimeCard timecard in timecards)
                objectsToReturn.Add(LoadObject(timecard));
            return objectsToReturn;
        }

        #endregion
    }
}
