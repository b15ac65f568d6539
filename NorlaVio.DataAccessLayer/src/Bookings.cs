namespace NorlaVio.DataAccessLayer
{
	#region

	using System;
	using System.Collections.Generic;
	using System.Data;

	using NorlaVio.BusinessEntities;
	using NorlaVio.BusinessEntities.Constants;

	#endregion

	///<summary>
	/// Provides data access methods for Bookings
	///</summary>
	public class Bookings : DataAccessObject
	{
		#region Variables and Properties

		/// <summary>
		/// Table name in database
		/// </summary>
		private static string _tableName = "Bookings";
		/// <summary>
		/// Field name _ScheduleID.
		/// </summary>
		private static string _ScheduleID = "ScheduleID";
		/// <summary>
		/// Field name _ResourceID.
		/// </summary>
		private static string _ResourceID = "ResourceID";
		/// <summary>
		/// Field name _CustomerID.
		/// </summary>
		private static string _CustomerID = "CustomerID";
		/// <summary>
		/// Field name _JobID.
		/// </summary>
		private static string _JobID = "JobID";
		/// <summary>
		/// Field name _Label.
		/// </summary>
		private static string _Label = "Label";
		/// <summary>
		/// Field name _StartTime.
		/// </summary>
		private static string _StartTime = "StartTime";
		/// <summary>
		/// Field name _EndTime.
		/// </summary>
		private static string _EndTime = "EndTime";
		/// <summary>
		/// Field name _Subject.
		/// </summary>
		private static string _Subject = "Subject";
		/// <summary>
		/// Field name _Description.
		/// </summary>
		private static string _Description = "Description";
		/// <summary>
		/// Field name _Status.
		/// </summary>
		private static string _Status = "Status";
		/// <summary>
		/// Field name _Location.
		/// </summary>
		private static string _Location = "Location";
		/// <summary>
		/// Field name _AllDay.
		/// </summary>
		private static string _AllDay = "AllDay";
		/// <summary>
		/// Field name _EventType.
		/// </summary>
		private static string _EventType = "EventType";
		/// <summary>
		/// Field name _RecurrenceInfo.
		/// </summary>
		private static string _RecurrenceInfo = "RecurrenceInfo";
		/// <summary>
		/// Field name _ReminderInfo.
		/// </summary>
		private static string _ReminderInfo = "ReminderInfo";
		/// <summary>
		/// Field name _Employee.
		/// </summary>
		private static string _Employee = "Employee";
		#endregion

		#region Public methods

		/// <summary>
		/// Retrieves all records for Booking
		/// </summary>
		/// <returns>List of Booking records</returns>
		public static List<Booking> SelectAll()
		{
			// Every row is mapped while the connection is open; the list is only passed to
			// LoadObjects after the using block has disposed the connection.
			List<Booking> bookings = new List<Booking>();

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				IDbCommand com = DataConnection.Command(con, sql);
				con.Open();

				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookings);
		}

		/// <summary>
		/// Retrieves a record corresponding to the passed ScheduleID
		/// </summary>
		/// <returns>Booking object</returns>
		public static Booking SelectById(int id)
		{
			Booking booking = new Booking();

			using (IDbConnection con = DataConnection.Connection())
			{
				// The table and column come from fixed fields and the id goes in as a parameter,
				// so only the value reaches the query as data.
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ScheduleID", _tableName, _ScheduleID);

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ScheduleID", id);
				con.Open();

				IDataReader reader = com.ExecuteReader();
				// Each row overwrites the previous one, so if more than one row matched, the last
				// row read wins; with no rows the empty Booking created above is kept.
				while (reader.Read())
				{
					booking = ToObject(reader);
				}
			}
			// A Booking with no matching row keeps ScheduleID at its default, so a value above
			// zero means a row was read; otherwise null is returned rather than the empty object.
			if (booking.ScheduleID > 0) return LoadObject(booking);
			return null;
		}
		/// <summary>
		/// Retrieves records for Bookings based on parameters
		/// </summary>
		/// <returns>List of Booking records</returns>
		public static List<Booking> SelectBy(BookingFields fieldName, object value)
		{
			List<Booking> bookings = new List<Booking>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// The column name is the enum member's name as text, so each BookingFields member
				// must spell an existing column of the Bookings table.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookings);
		}
		/// <summary>
		/// Retrieves records for Bookings based on parameters
		/// </summary>
		/// <returns>List of Booking records</returns>
		public static List<Booking> SelectBy(BookingFields fieldName, string operatorType, object value)
		{
			List<Booking> bookings = new List<Booking>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// operatorType must be one of the allowed SQL comparisons such as "<" or "LIKE";
				// only the value is sent as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookings);
		}
		/// <summary>
		/// Retrieves records for Bookings based on parameters
		/// </summary>
		/// <returns>List of Booking records</returns>
		public static List<Booking> SelectBy(BookingFields fieldName, object value, BookingFields sortField)
		{
			List<Booking> bookings = new List<Booking>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// The sort column is also taken from the enum name, so the same naming rule
				// applies to sortField as to fieldName.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookings);
		}
		/// <summary>
		/// Retrieves records for Bookings based on parameters
		/// </summary>
		/// <returns>List of Booking records</returns>
		public static List<Booking> SelectBy(BookingFields fieldName, string operatorType, object value, BookingFields sortField)
		{
			List<Booking> bookings = new List<Booking>();
			using (IDbConnection con = DataConnection.Connection())
			{
				// Combines the allowed operator text with an ORDER BY on an enum column; both names
				// and the operator are built into the SQL string, and only the value is bound.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				IDbCommand com = DataConnection.Command(con, sql);
				AddParameter(com, "@value", value);
				con.Open();
				IDataReader reader = com.ExecuteReader();
				while (reader.Read())
				{
					bookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(bookings);
		}
		/// <summary>
		/// Inserts a record into the data source. If the insert is successful,
		/// <see cref="Booking.ScheduleID">Booking.ScheduleID</see> is populated with
		/// the unique ID.
		/// </summary>
		/// <param name="booking">An instance of <see cref="Booking">Booking</see> class</param>
		/// <returns>True if insert succeeds; false otherwise</returns>
		public static bool Insert(ref Booking booking)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				// The INSERT and the SET of the output parameter run as one batch, so
				// SCOPE_IDENTITY returns the identity created by this statement in this scope and
				// not one made by a trigger.
				string sql = "INSERT INTO " + _tableName +
					" (" + _ResourceID + ", " + _CustomerID + ", " + _JobID + ", " + _Label + ", " + _StartTime
					+ ", " + _EndTime + ", " + _Subject + ", " + _Description + ", " + _Status + ", " + _Location
					+ ", " + _AllDay + ", " + _EventType + ", " + _RecurrenceInfo + ", " + _ReminderInfo + ", "
					+ _Employee
					+ ") VALUES (@ResourceID, @CustomerID, @JobID, @Label, @StartTime, @EndTime, @Subject, @Description, @Status, @Location, @AllDay, @EventType, @RecurrenceInfo, @ReminderInfo, @Employee) SET @ScheduleID = SCOPE_IDENTITY();";

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ResourceID", booking.ResourceID);
				AddParameter(com, "CustomerID", booking.CustomerID);
				AddParameter(com, "JobID", booking.JobID);
				AddParameter(com, "Label", booking.Label);
				AddParameter(com, "StartTime", booking.StartTime);
				AddParameter(com, "EndTime", booking.EndTime);
				AddParameter(com, "Subject", booking.Subject);
				AddParameter(com, "Description", booking.Description);
				AddParameter(com, "Status", booking.Status);
				AddParameter(com, "Location", booking.Location);
				AddParameter(com, "AllDay", booking.AllDay);
				AddParameter(com, "EventType", booking.EventType);
				AddParameter(com, "RecurrenceInfo", booking.RecurrenceInfo);
				AddParameter(com, "ReminderInfo", booking.ReminderInfo);
				AddParameter(com, "Employee", booking.Employee);
				// The output parameter is declared as Int32 with no input value; it receives the
				// new key after the batch runs.
				AddParameter(com, "ScheduleID", null, DbType.Int32, ParameterDirection.Output);

				// The reference is taken before execution so its Value can be read once
				// ExecuteNonQuery has filled it.
				IDataParameter retParam = (IDataParameter)com.Parameters["ScheduleID"];

				con.Open();

				// ExecuteNonQuery returns the rows affected by the INSERT, so a value above zero
				// means a row was added.
				ret = com.ExecuteNonQuery();


				// The cast expects an int; if the insert adds no row, SCOPE_IDENTITY yields NULL
				// and the Value would be DBNull, which this cast does not handle. Because the
				// parameter is ref, the caller's object receives the new ScheduleID.
				booking.ScheduleID = (int)retParam.Value;
			}

			return ret > 0;
		}
		/// <summary>
		/// Updates a record in the data source.
		/// </summary>
		/// <param name="booking">An instance of <see cref="Booking">Booking</see> class</param>
		/// <returns>True if update succeeds; false otherwise</returns>
		public static bool Update(Booking booking)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				// Every column is overwritten from the object, so fields the caller left at their
				// defaults replace the stored values; the row is chosen only by ScheduleID.
				string sql = "UPDATE " + _tableName + " SET "
					+ _ResourceID + "=@ResourceID, " + _CustomerID + "=@CustomerID, " + _JobID + "=@JobID, " + _Label + "=@Label, " + _StartTime + "=@StartTime, " + _EndTime + "=@EndTime, " + _Subject + "=@Subject, " + _Description + "=@Description, " + _Status + "=@Status, " + _Location + "=@Location, " + _AllDay + "=@AllDay, " + _EventType + "=@EventType, " + _RecurrenceInfo + "=@RecurrenceInfo, " + _Employee + "=@Employee, " + _ReminderInfo + "=@ReminderInfo WHERE " + _ScheduleID + "=@ScheduleID";

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ScheduleID", booking.ScheduleID);
				AddParameter(com, "ResourceID", booking.ResourceID);
				AddParameter(com, "CustomerID", booking.CustomerID);
				AddParameter(com, "JobID", booking.JobID);
				AddParameter(com, "Label", booking.Label);
				AddParameter(com, "StartTime", booking.StartTime);
				AddParameter(com, "EndTime", booking.EndTime);
				AddParameter(com, "Subject", booking.Subject);
				AddParameter(com, "Description", booking.Description);
				AddParameter(com, "Status", booking.Status);
				AddParameter(com, "Location", booking.Location);
				AddParameter(com, "AllDay", booking.AllDay);
				AddParameter(com, "EventType", booking.EventType);
				AddParameter(com, "RecurrenceInfo", booking.RecurrenceInfo);
				AddParameter(com, "ReminderInfo", booking.ReminderInfo);
				AddParameter(com, "Employee", booking.Employee);

				con.Open();

				ret = com.ExecuteNonQuery();
			}

			// Returns false when no row has the given ScheduleID, as well as when nothing was
			// changed.
			return ret > 0;
		}

		/// <summary>
		/// Deletes a record from the data source.
		/// </summary>
		/// <param name="booking">An instance of <see cref="Booking">Booking</see> class</param>
		/// <returns>True if delete succeeds; false otherwise</returns>
		public static bool Delete(Booking booking)
		{
			int ret = 0;

			using (IDbConnection con = DataConnection.Connection())
			{
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ScheduleID", _tableName, _ScheduleID);

				IDbCommand com = DataConnection.Command(con, sql);

				AddParameter(com, "ScheduleID", booking.ScheduleID);

				con.Open();

				ret = com.ExecuteNonQuery();
			}

			// A missing ScheduleID deletes nothing and gives false, not an exception.
			return ret > 0;
		}

		/// <summary>
		/// Converts a data reader into an instance and returns the instance
		/// </summary>
		/// <param name="reader">A data reader containing the data</param>
		/// <returns>An instance of Booking corresponding to the data
		/// on which the data reader was positioned</returns>
		private static Booking ToObject(IDataReader reader)
		{
			Booking b = new Booking();
			// ScheduleID is read without a DBNull check, so the key column must never be NULL; the
			// other columns keep the Booking defaults when NULL.
			b.ScheduleID = Int32.Parse(reader[_ScheduleID].ToString());

			if (reader[_ResourceID] != DBNull.Value)
			{
				b.ResourceID = Int32.Parse(reader[_ResourceID].ToString());
			}
			if (reader[_CustomerID] != DBNull.Value)
			{
				b.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
			}
			if (reader[_JobID] != DBNull.Value)
			{
				b.JobID = Int32.Parse(reader[_JobID].ToString());
			}
			if (reader[_Label] != DBNull.Value)
			{
				b.Label = Int32.Parse(reader[_Label].ToString());
			}
			if (reader[_StartTime] != DBNull.Value)
			{
				// DateTime values go through ToString and then Parse, so the round trip depends on
				// the current culture reading back the same format that it wrote.
				b.StartTime = DateTime.Parse(reader[_StartTime].ToString());
			}
			if (reader[_EndTime] != DBNull.Value)
			{
				b.EndTime = DateTime.Parse(reader[_EndTime].ToString());
			}
			if (reader[_Subject] != DBNull.Value)
			{
				b.Subject = reader[_Subject].ToString();
			}
			if (reader[_Description] != DBNull.Value)
			{
				b.Description = reader[_Description].ToString();
			}
			if (reader[_Status] != DBNull.Value)
			{
				b.Status = Int32.Parse(reader[_Status].ToString());
			}
			if (reader[_Location] != DBNull.Value)
			{
				b.Location = reader[_Location].ToString();
			}
			if (reader[_AllDay] != DBNull.Value)
			{
				// Boolean.Parse accepts the strings "True" and "False", which is what a bit
				// column's boolean value gives from ToString.
				b.AllDay = Boolean.Parse(reader[_AllDay].ToString());
			}
			if (reader[_EventType] != DBNull.Value)
			{
				b.EventType = Int32.Parse(reader[_EventType].ToString());
			}
			if (reader[_RecurrenceInfo] != DBNull.Value)
			{
				b.RecurrenceInfo = reader[_RecurrenceInfo].ToString();
			}
			if (reader[_ReminderInfo] != DBNull.Value)
			{
				b.ReminderInfo = reader[_ReminderInfo].ToString();
			}
			if (reader[_Employee] != DBNull.Value)
			{
				b.Employee = reader[_Employee].ToString();
			}
			return b;
		}

		/// <summary>
		/// Loads a Booking instance from the passed Booking instance
		/// </summary>
		/// <param name="booking">An instance of Booking</param>
		/// <returns>An instance of <see cref="Booking">Booking</see></returns>
		private static Booking LoadObject(Booking booking)
		{
			// Returns the same instance unchanged; it is the single point at which each loaded
			// Booking passes before it reaches the caller.
			return booking;
		}

		/// <summary>
		/// Loads a collection of Booking objects from a collection of <see cref="Booking">Booking</see> objects
		/// </summary>
		/// <param name="bookings">A collection of Booking objects</param>
		/// <returns>A collection of <see cref="Booking">Booking</see> objects</returns>
		private static List<Booking> LoadObjects(List<Booking> bookings)
		{
			// Builds a new list, so the caller never receives the list that was filled while
			// reading.
			List<Booking> collection = new List<Booking>();
			foreach (Booking b in bookings)
			{
				collection.Add(LoadObject(b));
			}
			return collection;
		}

		/// <summary>
		/// Comparison operators accepted by the SelectBy overloads
		/// </summary>
		private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" };

		/// <summary>
		/// Returns the operator if it is an allowed SQL comparison; throws otherwise
		/// </summary>
		private static string CheckOperator(string operatorType)
		{
			string op = operatorType == null ? null : operatorType.Trim().ToUpperInvariant();
			if (op == null || Array.IndexOf(_allowedOperators, op) < 0)
			{
				throw new ArgumentException("Unsupported comparison operator.", "operatorType");
			}
			return op;
		}
		#endregion
	}
}
