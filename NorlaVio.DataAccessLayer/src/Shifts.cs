/*
 * Reads and writes rows of the Shifts table, which holds a shift's name, start and end times,
 * three flags, and display colors and font. Each method opens its own connection from
 * DataConnection in a using block, builds SQL text from the column-name fields or enum member
 * names, binds values through AddParameter, and runs the command. Read methods map each row with
 * ToObject while the connection is open, then pass the list through LoadObjects. The SelectBy
 * overloads range from one condition to three joined conditions, with optional sorting. Insert
 * returns the new key through the caller's object, Update and Delete match on ID, and DeleteAll
 * clears the table.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion

namespace NorlaVio.DataAccessLayer
{
	public class Shifts : DataAccessObject
	{
		#region Members
		/// <summary>
		/// These names are spliced into every SQL string here and used as reader keys in ToObject;
		/// renaming a column means changing it here, and the Insert and Update parameter lists must
		/// stay in step with them.
		/// </summary>
		private static string _tableName = "Shifts";

		private static string _ID = "ID";
		private static string _ShiftName = "ShiftName";
		private static string _ShiftStart = "ShiftStart";
		private static string _ShiftEnd = "ShiftEnd";
		private static string _Active = "Active";
		private static string _Display = "Display";
		private static string _OnRoster = "OnRoster";
		private static string _BackColor1 = "BackColor1";
		private static string _BackColor2 = "BackColor2";
		private static string _ForeColor = "ForeColor";
		private static string _Font = "Font";
		private static string _FontStyle = "FontStyle";
		
		#endregion
		
		#region SelectAll
		/// <summary>
		/// Returns every shift unfiltered and unsorted; an empty table gives an empty list.
		/// </summary>
		public static List<Shift> SelectAll()
		{
			List<Shift> shifts = new List<Shift>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName 
                                                ;

				IDbCommand command = DataConnection.Command(connection, sql);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// Rows are read inside the using block because the reader needs the open
				// connection.
				while (reader.Read())
				{
					shifts.Add(ToObject(reader));
				}                
			}
            return LoadObjects(shifts);
		}

		#endregion
		
		#region SelectByKeyField
		/// <summary>
		/// Returns null when no row has the given ID.
		/// </summary>
		public static Shift SelectById(int id)
		{
            Shift shift = new Shift();
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);																					 									
																											
				IDbCommand command = DataConnection.Command(connection, sql);
				
                AddParameter(command, "ID", id);
				
				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// If several rows match, the last one read wins.
				while (reader.Read())
				{
					shift = ToObject(reader);
				}              
			}

            // The fresh Shift created above gets a database ID only when a row was read, so ID > 0
            // is the not-found test; a stored ID of zero or less would also return null.
            if (shift.ID > 0)
            {
                return LoadObject(shift);
            }

            return null;
		}


		#endregion

        #region SelectBy
        /// <summary>
        /// Selects the Shifts by the specified field.
        /// </summary>
        /// <param name="fieldName">The field name.</param>
        /// <param name="value">The value.</param>
        /// <returns>Shift list.</returns>
        public static List<Shift> SelectBy(Constants.ShiftFields fieldName, object value)
		{
            // Equality filter: the enum member's name is used as the column name, so each
            // ShiftFields name must match a column in the table.
            string operatorType = "=";
			List<Shift> shifts = new List<Shift>();
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";	
				
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
			
				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					shifts.Add(ToObject(reader));
				}              
			}
            return LoadObjects(shifts);
		}

        /// <summary>
        /// Like the overload above, but the caller chooses the comparison, which goes through
        /// CheckOperator before being placed in the SQL.
        /// </summary>
        public static List<Shift> SelectBy(Constants.ShiftFields fieldName, string operatorType, object value)
        {
            List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }

        public static List<Shift> SelectBy(Constants.ShiftFields fieldName1, string operatorType1 , object value1,
										Constants.ShiftFields fieldName2, string operatorType2 , object value2)
        {
			List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " 
                    + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " 
                    + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }

        public static List<Shift> SelectBy(Constants.ShiftFields fieldName1, string operatorType1, object value1,
										   string joinOperand,
                                           Constants.ShiftFields fieldName2, string operatorType2, object value2)
        {
            List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " 
                    + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " 
                    + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }

        /// <summary>
        /// Three conditions are joined left to right by joinOperand1 and joinOperand2 with no
        /// parentheses, so SQL precedence applies: with OR then AND, the database reads it as
        /// condition1 OR (condition2 AND condition3).
        /// </summary>
        public static List<Shift> SelectBy(Constants.ShiftFields fieldName1, string operatorType1 , object value1,
										   string joinOperand1,
										   Constants.ShiftFields fieldName2, string operatorType2 , object value2,
										   string joinOperand2,
										   Constants.ShiftFields fieldName3, string operatorType3 , object value3)
        {
			List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " 
                    + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " 
                    + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " "
					+ fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                    
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }

        /// <summary>
        /// Equality filter plus an ORDER BY on sortField's enum name, which must also match a
        /// column.
        /// </summary>
        public static List<Shift> SelectBy(Constants.ShiftFields fieldName, object value, Constants.ShiftFields sortField)
        {
            string operatorType = "=";
            List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }

        /// <summary>
        /// Combines a caller-chosen operator with the ORDER BY clause.
        /// </summary>
        public static List<Shift> SelectBy(Constants.ShiftFields fieldName, string operatorType, object value, Constants.ShiftFields sortField)
        {
            List<Shift> shifts = new List<Shift>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    shifts.Add(ToObject(reader));
                }
            }
            return LoadObjects(shifts);
        }
        #endregion
        
        #region Insert
        /// <summary>
        /// Inserts one shift and writes the generated identity into the caller's object; returns
        /// true when a row was affected.
        /// </summary>
        public static bool Insert(ref Shift shift)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// The eleven data columns and the VALUES placeholders must stay in the same order;
				// ID is left out and comes back through the output parameter set from
				// SCOPE_IDENTITY in the same batch.
				string sql = "INSERT INTO " + _tableName + " " + 
						" (" + _ShiftName + ", " +  _ShiftStart + ", " +  _ShiftEnd + ", " +  _Active + ", " +  _Display + ", " +  _OnRoster + ", " +  _BackColor1 + ", " +  _BackColor2 + ", " +  _ForeColor + ", " +  _Font + ", " +  _FontStyle + ")" + 
                        " VALUES (@ShiftName, @ShiftStart, @ShiftEnd, @Active, @Display, @OnRoster, @BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ShiftName", shift.ShiftName);
				AddParameter(command, "ShiftStart", shift.ShiftStart);
				AddParameter(command, "ShiftEnd", shift.ShiftEnd);
				AddParameter(command, "Active", shift.Active);
				AddParameter(command, "Display", shift.Display);
				AddParameter(command, "OnRoster", shift.OnRoster);
				AddParameter(command, "BackColor1", shift.BackColor1);
				AddParameter(command, "BackColor2", shift.BackColor2);
				AddParameter(command, "ForeColor", shift.ForeColor);
				AddParameter(command, "Font", shift.Font);
				AddParameter(command, "FontStyle", shift.FontStyle);
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

				// The output value is read from this parameter only after ExecuteNonQuery has run;
				// before that it holds nothing from the database.
				IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
				
				connection.Open();

				result = command.ExecuteNonQuery();

				shift.ID = (int)idParameter.Value;
			}

			return result > 0;
		}


		#endregion

		#region Update
		/// <summary>
		/// Overwrites every data column of the row with the matching ID, using the passed object's
		/// values; returns false when no row has that ID.
		/// </summary>
		public static bool Update(Shift shift)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " " + 
						"SET " + _ShiftName + "=@ShiftName, " + 
						_ShiftStart + "=@ShiftStart, " + 
						_ShiftEnd + "=@ShiftEnd, " + 
						_Active + "=@Active, " + 
						_Display + "=@Display, " + 
						_OnRoster + "=@OnRoster, " + 
						_BackColor1 + "=@BackColor1, " + 
						_BackColor2 + "=@BackColor2, " + 
						_ForeColor + "=@ForeColor, " + 
						_Font + "=@Font, " + 
						_FontStyle + "=@FontStyle" + 
						" WHERE " + _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ID", shift.ID);
				AddParameter(command, "ShiftName", shift.ShiftName);
				AddParameter(command, "ShiftStart", shift.ShiftStart);
				AddParameter(command, "ShiftEnd", shift.ShiftEnd);
				AddParameter(command, "Active", shift.Active);
				AddParameter(command, "Display", shift.Display);
				AddParameter(command, "OnRoster", shift.OnRoster);
				AddParameter(command, "BackColor1", shift.BackColor1);
				AddParameter(command, "BackColor2", shift.BackColor2);
				AddParameter(command, "ForeColor", shift.ForeColor);
				AddParameter(command, "Font", shift.Font);
				AddParameter(command, "FontStyle", shift.FontStyle);
				
				connection.Open();

				result = command.ExecuteNonQuery();
			}

			return result > 0;
		}


		#endregion
		
		#region Delete
		/// <summary>
		/// Uses only the passed object's ID; false means no row matched.
		/// </summary>
		public static bool Delete(Shift shift)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{					
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);	
				
				IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "ID", shift.ID);
				
				connection.Open();

				result = command.ExecuteNonQuery();
			    }

            return result > 0;
		}
		
		/// <summary>
		/// Removes every row in the table; an already empty table affects no rows and so returns
		/// false.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{					
				string sql = "DELETE FROM " + _tableName;	
				
				IDbCommand command = DataConnection.Command(connection, sql);
				
				connection.Open();

				result = command.ExecuteNonQuery();
			    }

            return result > 0;
		}


        #endregion

        #region To Object

		/// <summary>
		/// ID is parsed with no DBNull check, so every row needs an ID; the other columns are set
		/// only when not null, leaving the new Shift's defaults otherwise.
		/// </summary>
		private static Shift ToObject(IDataReader reader)
		{
			Shift shift = new Shift();

			shift.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ShiftName] != DBNull.Value)
			{
				shift.ShiftName = reader[_ShiftName].ToString();
			}

			if (reader[_ShiftStart] != DBNull.Value)
			{
				// The value is turned into text and parsed back, which relies on ToString and
				// DateTime.Parse using the same culture; a time of day such as 08:00:00 would
				// parse as that time on the current date.
				shift.ShiftStart = DateTime.Parse(reader[_ShiftStart].ToString());
			}

			if (reader[_ShiftEnd] != DBNull.Value)
			{
				shift.ShiftEnd = DateTime.Parse(reader[_ShiftEnd].ToString());
			}

			if (reader[_Active] != DBNull.Value)
			{
				// bool.Parse accepts True or False in any case, which is what a boolean value's
				// ToString gives; the text 1 or 0 would throw.
				shift.Active = bool.Parse(reader[_Active].ToString());
			}

			if (reader[_Display] != DBNull.Value)
			{
				shift.Display = bool.Parse(reader[_Display].ToString());
			}

			if (reader[_OnRoster] != DBNull.Value)
			{
				shift.OnRoster = bool.Parse(reader[_OnRoster].ToString());
			}

			if (reader[_BackColor1] != DBNull.Value)
			{
				// The colors and font values are kept as their raw text, with no parsing.
				shift.BackColor1 = reader[_BackColor1].ToString();
			}

			if (reader[_BackColor2] != DBNull.Value)
			{
				shift.BackColor2 = reader[_BackColor2].ToString();
			}

			if (reader[_ForeColor] != DBNull.Value)
			{
				shift.ForeColor = reader[_ForeColor].ToString();
			}

			if (reader[_Font] != DBNull.Value)
			{
				shift.Font = reader[_Font].ToString();
			}

			if (reader[_FontStyle] != DBNull.Value)
			{
				shift.FontStyle = reader[_FontStyle].ToString();
			}


			return shift;
		}

        #endregion

        #region Loaded objects

        /// <summary>
        /// Returns the same Shift unchanged; every select passes through it, so any per-row step
        /// added here applies to all of them.
        /// </summary>
        private static Shift LoadObject(Shift shift)
        {
            return shift;
        }

        /// <summary>
        /// Copies each item through LoadObject into a new list, keeping the original order.
        /// </summary>
        private static List<Shift> LoadObjects(List<Shift> shifts)
        {
            List<Shift> shiftCollection = new List<Shift>();

            foreach (Shift shift in shifts)
            {
                shiftCollection.Add(LoadObject(shift));
            }

            return shiftCollection;
        }

        #endregion
	}
}
