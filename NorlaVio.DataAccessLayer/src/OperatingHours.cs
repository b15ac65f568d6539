/*
 * Maps rows of the OperatingHours table to OperatingHour objects and back, using the ADO.NET
 * interfaces that DataConnection supplies. Each public method opens its own connection inside a
 * using block and builds SQL from the table name and the private column-name strings. It binds
 * values with AddParameter and runs a single command. Apart from those constant strings, no state
 * is shared between calls. Read methods turn each row into an object with ToObject and then pass
 * the result through LoadObjects or LoadObject. Write methods report success as an affected-row
 * count above zero. Insert writes the generated identity back into the caller's object, and later
 * Update and Delete calls match rows on that ID.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Manages all data operations related to the planner > operatinghours table
    /// </summary>
    public class OperatingHours :DataAccessObject
    {
        /// <summary>
        /// Name of database table
        /// </summary>
        private static string _tableName = "OperatingHours";

		#region "Fields"
        
		
		/// <summary>
		/// The strings in this region do two jobs at once: they are the column names written into
		/// the INSERT, UPDATE and WHERE text, and they are the keys ToObject uses to read values
		/// from the data reader. Renaming one therefore changes both the SQL and the mapping
		/// together.
		/// </summary>
		private static string _ID = "ID";
		
		private static string _DocketNumber = "DocketNumber";
		
		private static string _DocketDate = "DocketDate";
		
		private static string _Department = "Department";
		
		private static string _EquipmentID = "EquipmentID";
		
		private static string _Operator = "Operator";
		
		private static string _EquipmentType = "EquipmentType";
		
		private static string _Shift = "Shift";
		
		private static string _Crew = "Crew";
		
		private static string _Employer = "Employer";
		
		private static string _StartHours = "StartHours";
		
		private static string _FinishHours = "FinishHours";
		
		private static string _MachineStartHours = "MachineStartHours";
		
		private static string _MachineFinishHours = "MachineFinishHours";
		
		private static string _Location = "Location";
		
		private static string _Pad = "Pad";
		
		private static string _Source = "Source";
		
		private static string _Destination = "Destination";
		
		private static string _Stockpile = "Stockpile";
		
		private static string _LoadTonnes = "LoadTonnes";
		
		private static string _LoadHours = "LoadHours";
		
		private static string _Material = "Material";
		
		private static string _Loads = "Loads";
		
		private static string _CostCode = "CostCode";
		
		private static string _TruckNumber = "TruckNumber";
		
		/// <summary>
		/// TonnesPosted, MachineHoursPosted and HoursPosted are the three columns that ToObject
		/// reads with bool.Parse; the other numeric columns become int or decimal there.
		/// </summary>
		private static string _TonnesPosted = "TonnesPosted";
		
		private static string _MachineHoursPosted = "MachineHoursPosted";
		
		private static string _HoursPosted = "HoursPosted";
		
		/// <summary>
		/// Details, Hazards and Comments are the only columns that ToObject copies as plain text
		/// without parsing.
		/// </summary>
		private static string _Details = "Details";
		
		private static string _Hazards = "Hazards";
		
		private static string _Comments = "Comments";
		
        #endregion

        #region "Select functions"
        
		
		/// <summary>
		/// Get a list of all operatinghours
		/// </summary>
		public static List<OperatingHour> SelectAll()
		{

            // When the table has no rows, this list is returned empty rather than null.
            List<OperatingHour> operatinghours = new List<OperatingHour>();
            
			using (IDbConnection connection = DataConnection.Connection())
            {
                // With no WHERE or ORDER BY, every row is read in whatever order the database
                // returns it.
                string sqlStatement = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, sqlStatement);
                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // ToObject reads the row the reader is currently on, so it must be called only
                    // after Read has returned true.
                    operatinghours.Add(ToObject(reader));
                }
            }
            // LoadObjects returns a new list holding the same objects in the same order.
            return LoadObjects(operatinghours);
		}
		
		
		/// <summary>
		/// Gets an operatinghour identified by its id
		/// </summary>
		/// <param name="id">An int value that is the operatinghour's id</param>
		public static OperatingHour SelectById(int id)
		{
			// This placeholder is what remains when no row matches, and the ID test below uses it
			// to decide between returning an object and returning null.
			OperatingHour operatinghour = new OperatingHour();
		
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The id goes in as a parameter rather than as part of the SQL text.
                AddParameter(cmd, "ID", id);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                // If more than one row matched, each one overwrites the previous, so the last row
                // read is the one kept.
                while (reader.Read())
                {
                    operatinghour = ToObject(reader);
                }
            }

            // Only an ID above zero counts as found. When no row was read, the placeholder's ID
            // decides the outcome. For example, asking for an id with no stored row leaves the
            // placeholder in place, and the method returns null unless that placeholder's ID is
            // above zero.
            if (operatinghour.ID > 0)
            {
                 return LoadObject(operatinghour);
            }
            else
            { 
                return null;
            }
		}

        /// <summary>
        /// Gets the highest id recorded for a truck number
        /// </summary>
        /// <param name="truckID">An int value that is the truck number</param>
        public static int SelectMax(int truckID)
        {
            // The result stays 0 when no row carries this truck number. An aggregate MAX over no
            // rows gives one row holding NULL, and ReturnID turns that NULL into 0.
            int truckNo = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The argument is compared with the TruckNumber column. For example, if rows for
                // truck 5 have IDs 10, 17 and 23, the method returns 23.
                string sql = string.Format("SELECT Max(ID) FROM {0} WHERE {1}=@TruckNumber", _tableName, _TruckNumber);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "TruckNumber", truckID);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // MAX returns a single unnamed column, so ReturnID reads it by position.
                    truckNo = ReturnID(reader);
                }
            }
            return truckNo;
        }

		
		/// <summary>
		/// Gets a list of operatinghours based on the field name and the value
		/// </summary>
		/// <param name="fieldName">The name of the field e.g. use Constants.OperatingHourFields.name</param>
		/// <param name="value">The value that you want to filter by e.g. "Smith"</param>
		public static List<OperatingHour> SelectBy(Constants.OperatingHourFields fieldName, object value)
		{
            List<OperatingHour> operatinghours = new List<OperatingHour>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column name comes from the enum member's name through ToString, so each
                // OperatingHourFields member used here must spell a real column. A member named
                // Shift, for instance, produces "SELECT * FROM OperatingHours WHERE Shift =
                // @value". Only the value is sent as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    operatinghours.Add(ToObject(reader));
                }
            }

            // An empty list comes back when no row matches the filter.
            return LoadObjects(operatinghours);
		}
		
		
		/// <summary>
		/// Gets a list of operatinghours based on the field name and the value
		/// </summary>
		/// <param name="fieldName">The name of the field e.g. use Constants.OperatingHourFields.name</param>
		/// <param name="operatorType">The operator you want e.g. use Constants.LIKE</param>
		/// <param name="value">The value that you want to filter by e.g. "Smith"</param>
		public static List<OperatingHour> SelectBy(Constants.OperatingHourFields fieldName, string operatorType, object value)
		{
            List<OperatingHour> operatinghours = new List<OperatingHour>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Whatever CheckOperator returns for operatorType is placed between the column
                // name and @value. With a LIKE operator, any wildcards must be part of the value
                // itself, for example "%ridge%" to match text containing "ridge".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    operatinghours.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghours);
		}
		
		
		/// <summary>
		/// Gets a list of operatinghours based on the field name and the value, sorted by a field name
		/// </summary>
		/// <param name="fieldName">The name of the filter field e.g. use Constants.OperatingHourFields.name</param>
		/// <param name="value">The value that you want to filter by e.g. "Smith"</param>
		/// <param name="sortField">The field you want to sort by e.g. use Constants.OperatingHourFields.name</param>
		public static List<OperatingHour> SelectBy(Constants.OperatingHourFields fieldName, object value, Constants.OperatingHourFields sortField)
		{
            List<OperatingHour> operatinghours = new List<OperatingHour>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // ORDER BY without a direction sorts ascending. The sort column is taken from the
                // enum member's name in the same way as the filter column.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    operatinghours.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghours);
		}
		

		/// <summary>
		/// Gets a list of operatinghours based on the field name, the operator and the value, sorted by a field name
		/// </summary>
		/// <param name="fieldName">The name of the filter field e.g. use Constants.OperatingHourFields.name</param>
		/// <param name="operatorType">The operator you want e.g. use Constants.LIKE</param>
		/// <param name="value">The value that you want to filter by e.g. "Smith"</param>
		/// <param name="sortField">The field you want to sort by e.g. use Constants.OperatingHourFields.name</param>
		public static List<OperatingHour> SelectBy(Constants.OperatingHourFields fieldName, string operatorType, object value, Constants.OperatingHourFields sortField)
		{
            List<OperatingHour> operatinghours = new List<OperatingHour>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // This combines the operator form of the filter with the ascending sort; both
                // column names come from enum member names, and only the value is a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    operatinghours.Add(ToObject(reader));
                }
            }

            return LoadObjects(operatinghours);
		}
		
        #endregion

        #region "Insert/Update/Delete functions"
		
		/// <summary>
        /// Insert an operatinghour
        /// </summary>
        public static bool Insert(ref OperatingHour operatinghour)
        {
            // This stays 0 when no row is inserted, which makes the method return false.
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order, pairing each
                // column with its parameter. ID is left out because the database generates it. The
                // trailing SET runs in the same batch and scope as the INSERT, so SCOPE_IDENTITY
                // gives the identity this INSERT created rather than one made by a trigger.
                string sql = "INSERT INTO " + _tableName + " (" + _DocketNumber + ", " + _DocketDate + ", " + _Department + ", " + _EquipmentID + ", " + _Operator + ", " + _EquipmentType + ", " + _Shift + ", " + _Crew + ", " + _Employer + ", " + _StartHours + ", " + _FinishHours + ", " + _MachineStartHours + ", " + _MachineFinishHours + ", " + _Location + ", " + _Pad + ", " + _Source + ", " + _Destination + ", " + _Stockpile + ", " + _LoadTonnes + ", " + _LoadHours + ", " + _Material + ", " + _Loads + ", " + _CostCode + ", " + _TruckNumber + ", " + _TonnesPosted + ", " + _MachineHoursPosted + ", " + _HoursPosted + ", " + _Details + ", " + _Hazards + ", " + _Comments + ") VALUES (@DocketNumber, @DocketDate, @Department, @EquipmentID, @Operator, @EquipmentType, @Shift, @Crew, @Employer, @StartHours, @FinishHours, @MachineStartHours, @MachineFinishHours, @Location, @Pad, @Source, @Destination, @Stockpile, @LoadTonnes, @LoadHours, @Material, @Loads, @CostCode, @TruckNumber, @TonnesPosted, @MachineHoursPosted, @HoursPosted, @Details, @Hazards, @Comments) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "DocketNumber", operatinghour.DocketNumber);
                AddParameter(cmd, "DocketDate", operatinghour.DocketDate);
                AddParameter(cmd, "Department", operatinghour.Department);
                AddParameter(cmd, "EquipmentID", operatinghour.EquipmentID);
                AddParameter(cmd, "Operator", operatinghour.Operator);
                AddParameter(cmd, "EquipmentType", operatinghour.EquipmentType);
                AddParameter(cmd, "Shift", operatinghour.Shift);
                AddParameter(cmd, "Crew", operatinghour.Crew);
                AddParameter(cmd, "Employer", operatinghour.Employer);
                AddParameter(cmd, "StartHours", operatinghour.StartHours);
                AddParameter(cmd, "FinishHours", operatinghour.FinishHours);
                AddParameter(cmd, "MachineStartHours", operatinghour.MachineStartHours);
                AddParameter(cmd, "MachineFinishHours", operatinghour.MachineFinishHours);
                AddParameter(cmd, "Location", operatinghour.Location);
                AddParameter(cmd, "Pad", operatinghour.Pad);
                AddParameter(cmd, "Source", operatinghour.Source);
                AddParameter(cmd, "Destination", operatinghour.Destination);
                AddParameter(cmd, "Stockpile", operatinghour.Stockpile);
                AddParameter(cmd, "LoadTonnes", operatinghour.LoadTonnes);
                AddParameter(cmd, "LoadHours", operatinghour.LoadHours);
                AddParameter(cmd, "Material", operatinghour.Material);
                AddParameter(cmd, "Loads", operatinghour.Loads);
                AddParameter(cmd, "CostCode", operatinghour.CostCode);
                AddParameter(cmd, "TruckNumber", operatinghour.TruckNumber);
                AddParameter(cmd, "TonnesPosted", operatinghour.TonnesPosted);
                AddParameter(cmd, "MachineHoursPosted", operatinghour.MachineHoursPosted);
                AddParameter(cmd, "HoursPosted", operatinghour.HoursPosted);
                AddParameter(cmd, "Details", operatinghour.Details);
                AddParameter(cmd, "Hazards", operatinghour.Hazards);
                AddParameter(cmd, "Comments", operatinghour.Comments);
                // ID is declared as an Int32 output parameter with no input value, and the batch
                // fills it through SET @ID.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is fetched before execution so its value can be read afterwards.
                // The lookup by the name ID must match the name given to AddParameter just above.
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                // ExecuteNonQuery counts the rows the INSERT affected; the SET statement does not
                // add to that count.
                result = cmd.ExecuteNonQuery();

                // The new key is written onto the caller's object here, so the same object can be
                // passed straight to Update or Delete.
                operatinghour.ID = (int)outputID.Value;
            }
            // True means the INSERT added a row and the ID has been copied back.
            return result > 0;
        }
		
		/// <summary>
        /// Update an operatinghour
        /// </summary>
        public static bool Update(OperatingHour operatinghour)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, including properties the
                // caller never set, which are written with their current values. Only the row
                // whose ID matches is changed.
                string sql = "UPDATE " + _tableName + " SET " + _DocketNumber + "=@DocketNumber, " + _DocketDate + "=@DocketDate, " + _Department + "=@Department, " + _EquipmentID + "=@EquipmentID, " + _Operator + "=@Operator, " + _EquipmentType + "=@EquipmentType, " + _Shift + "=@Shift, " + _Crew + "=@Crew, " + _Employer + "=@Employer, " + _StartHours + "=@StartHours, " + _FinishHours + "=@FinishHours, " + _MachineStartHours + "=@MachineStartHours, " + _MachineFinishHours + "=@MachineFinishHours, " + _Location + "=@Location, " + _Pad + "=@Pad, " + _Source + "=@Source, " + _Destination + "=@Destination, " + _Stockpile + "=@Stockpile, " + _LoadTonnes + "=@LoadTonnes, " + _LoadHours + "=@LoadHours, " + _Material + "=@Material, " + _Loads + "=@Loads, " + _CostCode + "=@CostCode, " + _TruckNumber + "=@TruckNumber, " + _TonnesPosted + "=@TonnesPosted, " + _MachineHoursPosted + "=@MachineHoursPosted, " + _HoursPosted + "=@HoursPosted, " + _Details + "=@Details, " + _Hazards + "=@Hazards, " + _Comments + "=@Comments WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The ID must be a stored key, such as one returned by SelectById or set by
                // Insert. An ID with no matching row changes nothing and makes the method return
                // false.
                AddParameter(cmd, "ID", operatinghour.ID);
                AddParameter(cmd, "DocketNumber", operatinghour.DocketNumber);
                AddParameter(cmd, "DocketDate", operatinghour.DocketDate);
                AddParameter(cmd, "Department", operatinghour.Department);
                AddParameter(cmd, "EquipmentID", operatinghour.EquipmentID);
                AddParameter(cmd, "Operator", operatinghour.Operator);
                AddParameter(cmd, "EquipmentType", operatinghour.EquipmentType);
                AddParameter(cmd, "Shift", operatinghour.Shift);
                AddParameter(cmd, "Crew", operatinghour.Crew);
                AddParameter(cmd, "Employer", operatinghour.Employer);
                AddParameter(cmd, "StartHours", operatinghour.StartHours);
                AddParameter(cmd, "FinishHours", operatinghour.FinishHours);
                AddParameter(cmd, "MachineStartHours", operatinghour.MachineStartHours);
                AddParameter(cmd, "MachineFinishHours", operatinghour.MachineFinishHours);
                AddParameter(cmd, "Location", operatinghour.Location);
                AddParameter(cmd, "Pad", operatinghour.Pad);
                AddParameter(cmd, "Source", operatinghour.Source);
                AddParameter(cmd, "Destination", operatinghour.Destination);
                AddParameter(cmd, "Stockpile", operatinghour.Stockpile);
                AddParameter(cmd, "LoadTonnes", operatinghour.LoadTonnes);
                AddParameter(cmd, "LoadHours", operatinghour.LoadHours);
                AddParameter(cmd, "Material", operatinghour.Material);
                AddParameter(cmd, "Loads", operatinghour.Loads);
                AddParameter(cmd, "CostCode", operatinghour.CostCode);
                AddParameter(cmd, "TruckNumber", operatinghour.TruckNumber);
                AddParameter(cmd, "TonnesPosted", operatinghour.TonnesPosted);
                AddParameter(cmd, "MachineHoursPosted", operatinghour.MachineHoursPosted);
                AddParameter(cmd, "HoursPosted", operatinghour.HoursPosted);
                AddParameter(cmd, "Details", operatinghour.Details);
                AddParameter(cmd, "Hazards", operatinghour.Hazards);
                AddParameter(cmd, "Comments", operatinghour.Comments);
                conn.Open();
                result = cmd.ExecuteNonQuery();

            }
            // True means at least one row matched the ID and was rewritten.
            return result > 0;
        }
		
		/// <summary>
        /// Deletes an operatinghour
        /// </summary>
        public static bool Delete(OperatingHour operatinghour)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the object's ID is used to find the row; all its other properties are
                // ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                // An object whose ID matches no row, for example one already deleted, gives a
                // count of 0.
                AddParameter(cmd, "ID", operatinghour.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when nothing was deleted.
            return result > 0;
        }
		
		#endregion

        #region "Private functions"

        /// <summary>
        /// Converts a data reader object from a select statement into an object
        /// </summary>
        private static OperatingHour ToObject(IDataReader reader)
        {
            // Any column that holds NULL leaves its property at whatever a newly constructed
            // OperatingHour starts with.
            OperatingHour operatinghour = new OperatingHour();

			// ID is read without a DBNull check because every row is expected to have a key. Like
			// the other numeric columns, it is converted by going through its text form.
			operatinghour.ID = int.Parse(reader[_ID].ToString());
			
			// Each nullable column is checked against DBNull before parsing. A value goes through
			// ToString and then int.Parse, so a stored 1205 becomes "1205" and then 1205.
			if(reader[_DocketNumber] != System.DBNull.Value)
			{
				operatinghour.DocketNumber = int.Parse(reader[_DocketNumber].ToString());
			}
			
			if(reader[_DocketDate] != System.DBNull.Value)
			{
				// The date is converted to text and parsed back using the current culture. Because
				// the general text form omits fractions of a second, those fractions are lost on
				// the way through.
				operatinghour.DocketDate = DateTime.Parse(reader[_DocketDate].ToString());
			}
			
			if(reader[_Department]!= System.DBNull.Value)
			{
				operatinghour.Department = int.Parse(reader[_Department].ToString());
			}
			
			if(reader[_EquipmentID] != System.DBNull.Value)
			{
				operatinghour.EquipmentID = int.Parse(reader[_EquipmentID].ToString());
			}
			
			if(reader[_Operator] != System.DBNull.Value)
			{
				operatinghour.Operator = int.Parse(reader[_Operator].ToString());
			}
			
			if(reader[_EquipmentType] != System.DBNull.Value)
			{
				operatinghour.EquipmentType = int.Parse(reader[_EquipmentType].ToString());
			}
			
			if(reader[_Shift] != System.DBNull.Value)
			{
				operatinghour.Shift = int.Parse(reader[_Shift].ToString());
			}
			
			if(reader[_Crew] != System.DBNull.Value)
			{
				operatinghour.Crew = int.Parse(reader[_Crew].ToString());
			}
			
			if(reader[_Employer]!= System.DBNull.Value)
			{
				operatinghour.Employer = int.Parse(reader[_Employer].ToString());
			}
			
			if(reader[_StartHours] != System.DBNull.Value)
			{
				// Decimal columns are formatted and parsed with the same current culture, so a
				// stored 7.25 comes back as 7.25.
				operatinghour.StartHours = decimal.Parse(reader[_StartHours].ToString());
			}
			
			if(reader[_FinishHours] != System.DBNull.Value)
			{
				operatinghour.FinishHours = decimal.Parse(reader[_FinishHours].ToString());
			}
			
			if(reader[_MachineStartHours] != System.DBNull.Value)
			{
				operatinghour.MachineStartHours = decimal.Parse(reader[_MachineStartHours].ToString());
			}
			
			if(reader[_MachineFinishHours] != System.DBNull.Value)
			{
				operatinghour.MachineFinishHours = decimal.Parse(reader[_MachineFinishHours].ToString());
			}
			
			if(reader[_Location] != System.DBNull.Value)
			{
				operatinghour.Location = int.Parse(reader[_Location].ToString());
			}
			
			if(reader[_Pad] != System.DBNull.Value)
			{
				operatinghour.Pad = int.Parse(reader[_Pad].ToString());
			}
			
			if(reader[_Source] != System.DBNull.Value)
			{
				operatinghour.Source = int.Parse(reader[_Source].ToString());
			}
			
			if(reader[_Destination] != System.DBNull.Value)
			{
				operatinghour.Destination = int.Parse(reader[_Destination].ToString());
			}
			
			if(reader[_Stockpile] != System.DBNull.Value)
			{
				operatinghour.Stockpile = int.Parse(reader[_Stockpile].ToString());
			}
			
			if(reader[_LoadTonnes] != System.DBNull.Value)
			{
				// LoadTonnes and LoadHours follow the same decimal round trip as the hour-meter
				// columns above.
				operatinghour.LoadTonnes = decimal.Parse(reader[_LoadTonnes].ToString());
			}
			
			if(reader[_LoadHours] != System.DBNull.Value)
			{
				operatinghour.LoadHours = decimal.Parse(reader[_LoadHours].ToString());
			}
			
			if(reader[_Material] != System.DBNull.Value)
			{
				operatinghour.Material = int.Parse(reader[_Material].ToString());
			}
			
			if(reader[_Loads] != System.DBNull.Value)
			{
				operatinghour.Loads = int.Parse(reader[_Loads].ToString());
			}
			
			if(reader[_CostCode] != System.DBNull.Value)
			{
				operatinghour.CostCode = int.Parse(reader[_CostCode].ToString());
			}
			
			if(reader[_TruckNumber] != System.DBNull.Value)
			{
				// TruckNumber is the column SelectMax filters on. It is parsed as an int like the
				// other reference columns.
				operatinghour.TruckNumber = int.Parse(reader[_TruckNumber].ToString());
			}
			
			if(reader[_TonnesPosted] != System.DBNull.Value)
			{
				// bool.Parse accepts only the text True or False, ignoring case and surrounding
				// white space, so the column's value must print in that form. A boolean value
				// prints as "True" or "False".
				operatinghour.TonnesPosted = bool.Parse(reader[_TonnesPosted].ToString());
			}
			
			if(reader[_MachineHoursPosted] != System.DBNull.Value)
			{
				operatinghour.MachineHoursPosted = bool.Parse(reader[_MachineHoursPosted].ToString());
			}
			
			if(reader[_HoursPosted] != System.DBNull.Value)
			{
				operatinghour.HoursPosted = bool.Parse(reader[_HoursPosted].ToString());
			}
			
			if(reader[_Details] != System.DBNull.Value)
			{
				// Text columns are copied exactly as stored. A NULL leaves the property at its
				// initial value instead of becoming an empty string.
				operatinghour.Details = reader[_Details].ToString();
			}
			
			if(reader[_Hazards] != System.DBNull.Value)
			{
				operatinghour.Hazards = reader[_Hazards].ToString();
			}
			
			if(reader[_Comments] != System.DBNull.Value)
			{
				operatinghour.Comments = reader[_Comments].ToString();
			}
			
            return operatinghour;
        }

        /// <summary>
        /// Reads the first column of a data reader into an int
        /// </summary>
        private static int ReturnID(IDataReader reader)
        {
            // A NULL in the first column, which is what MAX gives over no rows, leaves this at 0.
            int intID = 0;
            if (reader[0] != System.DBNull.Value)
            {
                // The value is read by position, not by name, so this works for an unnamed
                // aggregate column such as MAX(ID).
                intID = int.Parse(reader[0].ToString());
            }
            
            return intID;
        }

        /// <summary>
        /// Returns the OperatingHour object as it is
        /// </summary>
        private static OperatingHour LoadObject(OperatingHour operatinghour)
        {
            // Every read path returns its objects through here: SelectById for a single object,
            // and LoadObjects for the list methods. The instance is returned unchanged.
            return operatinghour;
        }

        /// <summary>
        /// Passes each OperatingHour object of a list through LoadObject
        /// </summary>
        private static List<OperatingHour> LoadObjects(List<OperatingHour> operatinghours)
        {
			// The result is a new list of the same objects, in the same order. An empty input
			// gives an empty list.
			List<OperatingHour> listOpHr = new List<OperatingHour>();
            foreach (OperatingHour operatinghour in operatinghours)
            {
                listOpHr.Add(LoadObject(operatinghour));
            }

            return listOpHr;
        }

        #endregion
    }
}
