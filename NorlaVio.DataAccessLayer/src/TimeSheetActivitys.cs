/*
 * Maps rows of the TimeSheetActivity table to TimeSheetActivity objects and back, using SQL text
 * built in code over connections supplied by DataConnection. Each public method opens its own
 * connection inside a using block, binds values through AddParameter, runs one statement and
 * releases the connection before returning. Read methods pass every row through ToObject and then
 * through LoadObjects or LoadObject, which hand back the same objects, LoadObjects in a new list.
 * Write methods bind every data column by name, and Insert also copies the identity generated by
 * the database into the caller's object. Column names come from the static string fields, except
 * in the SelectBy overloads, where the name of a TimeSheetActivityFields member becomes the column
 * name.
 */
namespace NorlaVio.DataAccessLayer
{
    #region using

    using System;
    using System.Data;
    using System.Collections.Generic;
    using System.Data.SqlClient;
    using System.Data.Common;
    using NorlaVio.BusinessEntities;
    using TimeSheetActivityFields = NorlaVio.BusinessEntities.Constants.TimeSheetActivityFields;

    #endregion

    /// <summary>
    /// TimeSheetActivityDataAccessLayer
    /// </summary>
    public class TimeSheetActivitys : DataAccessObject
    {
		#region Constructors

		#endregion

		#region Table Properties
		/// <summary>
		/// These strings hold the table name and the column names used both to build every SQL
		/// statement and to index the reader in ToObject, so each must match the database spelling;
		/// renaming one changes the statements and the mapping together.
		/// </summary>
		static string _tableName      = "TimeSheetActivity";
		/// <summary>
		/// The key column: SelectById, Update and Delete filter on it, and Insert fills it from
		/// SCOPE_IDENTITY instead of writing it.
		/// </summary>
		static string _ID				 = "ID";
        static string _TimeSheetID            = "TimeSheetID";
        static string _TimeStart              = "TimeStart";
        static string _TimeEnd                = "TimeEnd";
        static string _ActivityID             = "ActivityID";
        static string _ActivityDescription = "ActivityDescription";
        static string _Site                   = "Site";
        static string _EquipmentID            = "EquipmentID";
        static string _EmployeeID             = "EmployeeID";
        static string _CostCentre             = "CostCentre";
        static string _ProjectID              = "ProjectID";
        static string _JobID                  = "JobID";
        static string _Cost                   = "Cost";
        static string _DistanceStart          = "DistanceStart";
        static string _DistanceEnd            = "DistanceEnd";
        static string _Material1Type          = "Material1Type";
        static string _Material1Qty           = "Material1Qty";
        static string _Material2Type          = "Material2Type";
        static string _Material2Qty           = "Material2Qty";
        static string _SerialType             = "SerialType";
        static string _SerialQty              = "SerialQty";
        static string _SerialNum              = "SerialNum";
        static string _HoleDia                = "HoleDia";

		#endregion

		#region Select Methods

		/// <summary>
		/// Returns every row with no filter or ORDER BY, so the order is whatever the database
		/// yields; an empty table gives an empty list, not null.
		/// </summary>
		public static List<TimeSheetActivity> SelectAll() 
		{
			// execute and exit
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sql);

				// The command is created on the closed connection and the connection is opened
				// just before execution, inside the using block, so it is closed again even if the
				// query throws.
				connection.Open();
				IDataReader reader = command.ExecuteReader();

				// Each row is converted as soon as it is read, while the reader is positioned on
				// it.
				while (reader.Read())
					timesheetactivitys.Add(ToObject(reader));
			}

			// LoadObjects returns a new list holding the same objects in the same order.
			return LoadObjects(timesheetactivitys);
		}

		/// <summary>
		/// Looks up one row by key and returns null when none is found.
		/// </summary>
		public static TimeSheetActivity SelectById(int id) 
		{
			TimeSheetActivity timesheetactivity = new TimeSheetActivity();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sqlQuery = @"SELECT * FROM {0} WHERE {1}=@ID";
				string sql = String.Format(sqlQuery, _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", id);

				connection.Open();
				IDataReader reader = command.ExecuteReader();

				// Each pass overwrites the variable, so if several rows matched, the last one read
				// is kept.
				while (reader.Read())
					timesheetactivity = ToObject(reader);
			}

			// With no matching row the object created before the query is left in place, so the
			// key test separates found from not found: a missed id such as 42 returns null as long
			// as a new TimeSheetActivity starts with an ID not above zero, and a stored row whose
			// ID is zero or negative is also reported as null.
			if (timesheetactivity.ID > 0)
				return LoadObject(timesheetactivity);

			return null;
		}

		/// <summary>
		/// Equality filter on one column. The enum member's name is placed in the SQL as the column
		/// name, so each TimeSheetActivityFields member must be spelled exactly like its column;
		/// only the value travels as a parameter.
		/// </summary>
		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName, object value) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			// Simple Column - SELECT Method
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                // For a member named EmployeeID and value 7 this gives "SELECT * FROM
                // TimeSheetActivity WHERE EmployeeID = @value" with @value bound to 7.
                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" = @value";
                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}

			return LoadObjects(timesheetactivitys);
		}

		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName, string operatorType, object value) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			// Simple Column - SELECT Method
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" " + CheckOperator(operatorType) + @" @value";
                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}

			return LoadObjects(timesheetactivitys);
		}

		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName1, string operatorType1, object value1, TimeSheetActivityFields fieldName2, string operatorType2, object value2) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			// Simple Column - SELECT Method with ANDed WHERE clause
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName1.ToString() + @" " + CheckOperator(operatorType1) + @" @value1";
                sql += " AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2)  + " " + "@value2";

                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}
			
			return LoadObjects(timesheetactivitys);
		}

		/// <summary>
		/// The joinOperand text goes into the SQL as given, without passing through CheckOperator,
		/// and decides how the two conditions combine, for example OR where the previous overload
		/// always uses AND.
		/// </summary>
		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName1, string operatorType1, object value1, string joinOperand, TimeSheetActivityFields fieldName2, string operatorType2, object value2) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			//  Simple Column - SELECT Method with joined WHERE clause
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                // The spaces after @value1 and after joinOperand keep the tokens apart: with "OR"
                // the clause reads "... @value1  OR EmployeeID ... @value2".
                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName1.ToString() + @" " + CheckOperator(operatorType1) + @" @value1  ";
                sql += joinOperand + " ";
                sql += fieldName2.ToString() + " " + CheckOperator(operatorType2) + " " + "@value2";

                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}
			
			return LoadObjects(timesheetactivitys);
		}

		/// <summary>
		/// Equality filter whose results are sorted by sortField in the database's default
		/// ascending order; sortField's member name is placed in the SQL the same way as fieldName.
		/// </summary>
		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName, object value, TimeSheetActivityFields sortField) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			// Simple Column - SELECT Method
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" = @value ORDER BY " + sortField.ToString();
                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}

			return LoadObjects(timesheetactivitys);
		}

		/// <summary>
		/// Combines the operator form of the filter with the ORDER BY on sortField; the operator
		/// text again comes from CheckOperator.
		/// </summary>
		public static List<TimeSheetActivity> SelectBy(TimeSheetActivityFields fieldName, string operatorType, object value, TimeSheetActivityFields sortField) 
		{
			List<TimeSheetActivity> timesheetactivitys = new List<TimeSheetActivity>();

			// Simple Column - SELECT Method
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql;
				IDbCommand command;
                IDataReader reader;

                sql = @"SELECT * FROM " + _tableName + @" WHERE " + fieldName.ToString() + @" " + CheckOperator(operatorType) + @" @value ORDER BY " + sortField.ToString();
                command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                reader = command.ExecuteReader();

                while (reader.Read())
                    timesheetactivitys.Add(ToObject(reader));
			}

			return LoadObjects(timesheetactivitys);
		}

		#endregion

		#region Insert Methods

		/// <summary>
		/// Inserts a new row from all 22 data columns and writes the generated key into the
		/// object's ID. True is returned when ExecuteNonQuery reports at least one affected row.
		/// </summary>
		public static bool Insert(ref TimeSheetActivity timesheetactivity) 
		{
			int returnResult = 0;

			// Without stored procedures
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The column list and the VALUES list must stay in the same order, and each @name
				// must have a matching AddParameter call below. ID is left out because the
				// trailing SET @ID = SCOPE_IDENTITY() in the same batch reports the key the
				// database generated for this insert.
				string SQL = "INSERT INTO " + _tableName + " (" + _TimeSheetID + ", " + _TimeStart + ", " + _TimeEnd + ", " + _ActivityID + ", " + _ActivityDescription + ", " + _Site + ", " + _EquipmentID + ", " + _EmployeeID + ", " + _CostCentre + ", " + _ProjectID + ", " + _JobID + ", " + _Cost + ", " + _DistanceStart + ", " + _DistanceEnd + ", " + _Material1Type + ", " + _Material1Qty + ", " + _Material2Type + ", " + _Material2Qty + ", " + _SerialType + ", " + _SerialQty + ", " + _SerialNum + ", " + _HoleDia + ") VALUES (@TimeSheetID, @TimeStart, @TimeEnd, @ActivityID, @ActivityDescription, @Site, @EquipmentID, @EmployeeID, @CostCentre, @ProjectID, @JobID, @Cost, @DistanceStart, @DistanceEnd, @Material1Type, @Material1Qty, @Material2Type, @Material2Qty, @SerialType, @SerialQty, @SerialNum, @HoleDia) SET @ID = SCOPE_IDENTITY();";
				IDbCommand cmd = DataConnection.Command(connection, SQL);

				AddParameter(cmd, "TimeSheetID", timesheetactivity.TimeSheetID);
				AddParameter(cmd, "TimeStart", timesheetactivity.TimeStart);
				AddParameter(cmd, "TimeEnd", timesheetactivity.TimeEnd);
				AddParameter(cmd, "ActivityID", timesheetactivity.ActivityID);
				AddParameter(cmd, "ActivityDescription", timesheetactivity.ActivityDescription);
				AddParameter(cmd, "Site", timesheetactivity.Site);
				AddParameter(cmd, "EquipmentID", timesheetactivity.EquipmentID);
				AddParameter(cmd, "EmployeeID", timesheetactivity.EmployeeID);
				AddParameter(cmd, "CostCentre", timesheetactivity.CostCentre);
				AddParameter(cmd, "ProjectID", timesheetactivity.ProjectID);
				AddParameter(cmd, "JobID", timesheetactivity.JobID);
				AddParameter(cmd, "Cost", timesheetactivity.Cost);
				AddParameter(cmd, "DistanceStart", timesheetactivity.DistanceStart);
				AddParameter(cmd, "DistanceEnd", timesheetactivity.DistanceEnd);
				AddParameter(cmd, "Material1Type", timesheetactivity.Material1Type);
				AddParameter(cmd, "Material1Qty", timesheetactivity.Material1Qty);
				AddParameter(cmd, "Material2Type", timesheetactivity.Material2Type);
				AddParameter(cmd, "Material2Qty", timesheetactivity.Material2Qty);
				AddParameter(cmd, "SerialType", timesheetactivity.SerialType);
				AddParameter(cmd, "SerialQty", timesheetactivity.SerialQty);
				AddParameter(cmd, "SerialNum", timesheetactivity.SerialNum);
				AddParameter(cmd, "HoleDia", timesheetactivity.HoleDia);
				// Declared as an Int32 output parameter with no input value; the database fills it
				// when the batch runs.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

				// The parameter is looked up before execution so its Value can be read afterwards.
				IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];

				connection.Open();

				returnResult = cmd.ExecuteNonQuery();

				// Read after ExecuteNonQuery and while the connection is still inside the using
				// block; the cast unboxes, so the provider must return the value as a boxed int.
				timesheetactivity.ID = (int)idParam.Value;
			}
			return returnResult > 0;
 		}

		#endregion

		#region Update Methods

		/// <summary>
		/// Overwrites every data column of the row whose key equals the object's ID, so any
		/// property left unset on the object replaces the stored value. No matching row, for
		/// example for an object with ID 0 that was never saved, makes the method return false.
		/// </summary>
		public static bool Update(TimeSheetActivity timesheetactivity) 
		{
			int returnResult = 0;

			// Without stored procedures
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The WHERE clause uses only _ID; the SET list names the same 22 columns as
				// Insert, and each @name must have a matching parameter below.
				string SQL = "UPDATE " + _tableName + " SET " + _TimeSheetID + "=@TimeSheetID, " + _TimeStart + "=@TimeStart, " + _TimeEnd + "=@TimeEnd, " + _ActivityID + "=@ActivityID, " + _ActivityDescription + "=@ActivityDescription, " + _Site + "=@Site, " + _EquipmentID + "=@EquipmentID, " + _EmployeeID + "=@EmployeeID, " + _CostCentre + "=@CostCentre, " + _ProjectID + "=@ProjectID, " + _JobID + "=@JobID, " + _Cost + "=@Cost, " + _DistanceStart + "=@DistanceStart, " + _DistanceEnd + "=@DistanceEnd, " + _Material1Type + "=@Material1Type, " + _Material1Qty + "=@Material1Qty, " + _Material2Type + "=@Material2Type, " + _Material2Qty + "=@Material2Qty, " + _SerialType + "=@SerialType, " + _SerialQty + "=@SerialQty, " + _SerialNum + "=@SerialNum, " + _HoleDia + "=@HoleDia  WHERE " + _ID + "=@ID";
				IDbCommand cmd = DataConnection.Command(connection, SQL);
					
				AddParameter(cmd, "ID", timesheetactivity.ID);
				AddParameter(cmd, "TimeSheetID", timesheetactivity.TimeSheetID);
				AddParameter(cmd, "TimeStart", timesheetactivity.TimeStart);
				AddParameter(cmd, "TimeEnd", timesheetactivity.TimeEnd);
				AddParameter(cmd, "ActivityID", timesheetactivity.ActivityID);
				AddParameter(cmd, "ActivityDescription", timesheetactivity.ActivityDescription);
				AddParameter(cmd, "Site", timesheetactivity.Site);
				AddParameter(cmd, "EquipmentID", timesheetactivity.EquipmentID);
				AddParameter(cmd, "EmployeeID", timesheetactivity.EmployeeID);
				AddParameter(cmd, "CostCentre", timesheetactivity.CostCentre);
				AddParameter(cmd, "ProjectID", timesheetactivity.ProjectID);
				AddParameter(cmd, "JobID", timesheetactivity.JobID);
				AddParameter(cmd, "Cost", timesheetactivity.Cost);
				AddParameter(cmd, "DistanceStart", timesheetactivity.DistanceStart);
				AddParameter(cmd, "DistanceEnd", timesheetactivity.DistanceEnd);
				AddParameter(cmd, "Material1Type", timesheetactivity.Material1Type);
				AddParameter(cmd, "Material1Qty", timesheetactivity.Material1Qty);
				AddParameter(cmd, "Material2Type", timesheetactivity.Material2Type);
				AddParameter(cmd, "Material2Qty", timesheetactivity.Material2Qty);
				AddParameter(cmd, "SerialType", timesheetactivity.SerialType);
				AddParameter(cmd, "SerialQty", timesheetactivity.SerialQty);
				AddParameter(cmd, "SerialNum", timesheetactivity.SerialNum);
				AddParameter(cmd, "HoleDia", timesheetactivity.HoleDia);

				connection.Open();
				returnResult = cmd.ExecuteNonQuery();
			}

			// ExecuteNonQuery returns the number of updated rows, so true means at least one row
			// with that ID existed.
			return returnResult > 0;
		}

		#endregion

		#region Delete Methods

		/// <summary>
		/// Deletes by key alone; every other property of the object is ignored, and false is
		/// returned when no row had that ID.
		/// </summary>
		public static bool Delete(TimeSheetActivity timesheetactivity) 
		{
			int returnResult = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = String.Format(@"DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", timesheetactivity.ID);
				connection.Open();
				returnResult = command.ExecuteNonQuery();
			}

			return returnResult > 0;
		}

		#endregion
        #region PrivateMethods

        /// <summary>
        /// Builds one object from the reader's current row by column name, so the query must return
        /// every column named in the fields, which SELECT * provides. Every column except the key
        /// is copied only when it is not DBNull, so a NULL leaves that property at whatever the new
        /// object holds. Each value is turned into text with ToString and parsed back, so dates and
        /// decimals pass through current-culture text.
        /// </summary>
        private static TimeSheetActivity ToObject(IDataReader reader)
        {
            TimeSheetActivity timesheetactivity = new TimeSheetActivity();

            // The key has no DBNull check: a NULL ID becomes an empty string and int.Parse throws
            // FormatException.
            timesheetactivity.ID = int.Parse(reader[_ID].ToString());
            if (reader[_TimeSheetID] != DBNull.Value)
            {
                // int.Parse accepts only whole-number text, so this and the other integer columns
                // must return integral values; text such as "3.0" would throw.
                timesheetactivity.TimeSheetID = int.Parse(reader[_TimeSheetID].ToString());

            }
            if (reader[_TimeStart] != DBNull.Value)
            {
                // DateTime.Parse reads back the text DateTime.ToString produced under the same
                // culture, so the date and time survive the round trip.
                timesheetactivity.TimeStart = DateTime.Parse(reader[_TimeStart].ToString());

            }
            if (reader[_TimeEnd] != DBNull.Value)
            {
                timesheetactivity.TimeEnd = DateTime.Parse(reader[_TimeEnd].ToString());

            }
            if (reader[_ActivityID] != DBNull.Value)
            {
                timesheetactivity.ActivityID = int.Parse(reader[_ActivityID].ToString());

            }
            if (reader[_ActivityDescription] != DBNull.Value)
            {
                // Text columns such as this one and SerialNum are copied as strings without
                // parsing.
                timesheetactivity.ActivityDescription = reader[_ActivityDescription].ToString();

            }
            if (reader[_Site] != DBNull.Value)
            {
                timesheetactivity.Site = int.Parse(reader[_Site].ToString());

            }
            if (reader[_EquipmentID] != DBNull.Value)
            {
                timesheetactivity.EquipmentID = int.Parse(reader[_EquipmentID].ToString());

            }
            if (reader[_EmployeeID] != DBNull.Value)
            {
                timesheetactivity.EmployeeID = int.Parse(reader[_EmployeeID].ToString());

            }
            if (reader[_CostCentre] != DBNull.Value)
            {
                timesheetactivity.CostCentre = int.Parse(reader[_CostCentre].ToString());

            }
            if (reader[_ProjectID] != DBNull.Value)
            {
                timesheetactivity.ProjectID = int.Parse(reader[_ProjectID].ToString());

            }
            if (reader[_JobID] != DBNull.Value)
            {
                timesheetactivity.JobID = int.Parse(reader[_JobID].ToString());

            }
            if (reader[_Cost] != DBNull.Value)
            {
                // Cost, the distances, the quantities and HoleDia are parsed as decimal; a stored
                // 12.50 becomes "12.50" and then 12.50 again under a culture that uses a dot as
                // decimal separator.
                timesheetactivity.Cost = decimal.Parse(reader[_Cost].ToString());

            }
            if (reader[_DistanceStart] != DBNull.Value)
            {
                timesheetactivity.DistanceStart = decimal.Parse(reader[_DistanceStart].ToString());

            }
            if (reader[_DistanceEnd] != DBNull.Value)
            {
                timesheetactivity.DistanceEnd = decimal.Parse(reader[_DistanceEnd].ToString());

            }
            if (reader[_Material1Type] != DBNull.Value)
            {
                timesheetactivity.Material1Type = int.Parse(reader[_Material1Type].ToString());

            }
            if (reader[_Material1Qty] != DBNull.Value)
            {
                timesheetactivity.Material1Qty = decimal.Parse(reader[_Material1Qty].ToString());

            }
            if (reader[_Material2Type] != DBNull.Value)
            {
                timesheetactivity.Material2Type = int.Parse(reader[_Material2Type].ToString());

            }
            if (reader[_Material2Qty] != DBNull.Value)
            {
                timesheetactivity.Material2Qty = decimal.Parse(reader[_Material2Qty].ToString());

            }
            if (reader[_SerialType] != DBNull.Value)
            {
                timesheetactivity.SerialType = int.Parse(reader[_SerialType].ToString());

            }
            if (reader[_SerialQty] != DBNull.Value)
            {
                timesheetactivity.SerialQty = decimal.Parse(reader[_SerialQty].ToString());

            }
            if (reader[_SerialNum] != DBNull.Value)
            {
                timesheetactivity.SerialNum = reader[_SerialNum].ToString();

            }
            if (reader[_HoleDia] != DBNull.Value)
            {
                timesheetactivity.HoleDia = decimal.Parse(reader[_HoleDia].ToString());

            }
            return timesheetactivity;
        }


        /// <summary>
        /// Returns its argument unchanged; both SelectById and LoadObjects pass each loaded object
        /// through this single step.
        /// </summary>
        private static TimeSheetActivity LoadObject(TimeSheetActivity timesheetactivity)
        {
            return timesheetactivity;
        }

        /// <summary>
        /// Builds a new list in the same order with one LoadObject call per item; an empty input
        /// gives an empty list.
        /// </summary>
        private static List<TimeSheetActivity> LoadObjects(List<TimeSheetActivity> timesheetactivitys)
        {
            List<TimeSheetActivity> returnList = new List<TimeSheetActivity>();

            foreach (TimeSheetActivity timesheetactivity in timesheetactivitys)
            {
                returnList.Add(LoadObject(timesheetactivity));
            }
            return returnList;
        }
		#endregion
	}
}
