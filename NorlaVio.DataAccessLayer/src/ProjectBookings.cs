/*
 * Reads and writes rows of the ProjectBookings table as ProjectBooking objects through static
 * methods. Every method creates its own connection from DataConnection and builds SQL text from
 * the column-name fields. It binds values as parameters through DataAccessObject.AddParameter,
 * then runs the command. Read methods map each row with ToObject and pass the list through
 * LoadObjects, which rebuilds it by calling LoadObject on each item. Insert writes the generated
 * key back into the caller's object, while Update and Delete find the row by ScheduleID and report
 * success as at least one affected row.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
namespace NorlaVio.DataAccessLayer
{	
	public class ProjectBookings: DataAccessObject
	{		
		/// <summary>
		/// Table and column names used both to compose SQL text and to look up reader columns in
		/// ToObject, so renaming one changes queries and mapping together.
		/// </summary>
		private static string _tableName = "ProjectBookings";
		private static string _ScheduleID = "ScheduleID";
		private static string _ResourceID = "ResourceID";
		private static string _CustomerID = "CustomerID";
		private static string _JobID = "JobID";
		private static string _Label = "Label";
		private static string _StartTime = "StartTime";
		private static string _EndTime = "EndTime";
		private static string _Subject = "Subject";
		private static string _Description = "Description";
		private static string _Status = "Status";
		private static string _Location = "Location";
		private static string _AllDay = "AllDay";
		private static string _EventType = "EventType";
		private static string _RecurrenceInfo = "RecurrenceInfo";
		private static string _ReminderInfo = "ReminderInfo";
		private static string _Employee = "Employee";

		/// <summary>
		/// Comparison operators that CheckOperator lets through into SQL text. Entries are
		/// uppercase because input is uppercased before lookup, and any text not listed here is
		/// rejected.
		/// </summary>
		private static string[] _allowedOperators = new string[] { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };


        /// <summary>
        /// Returns every row of the table in whatever order the database yields, since no ORDER BY
        /// is given. An empty table gives an empty list.
        /// </summary>
        public static List<ProjectBooking> SelectAll()
        {
            List<ProjectBooking> projectbookings = new List<ProjectBooking>();			
			using (IDbConnection conn = DataConnection.Connection())
			{						
				string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
				
				IDataReader reader = null;
				conn.Open();
				reader = cmd.ExecuteReader();
				
				while (reader.Read())
				{
                    projectbookings.Add(ToObject(reader));
				}				
			}
			return LoadObjects(projectbookings);
		}


        /// <summary>
        /// Looks up one booking by key and returns null when no row matched. The outcome is decided
        /// by ScheduleID being above 0: the freshly constructed object stays in place when the
        /// reader yields nothing, so this relies on a new ProjectBooking not carrying a positive
        /// ScheduleID. If more than one row matched, the loop keeps the last.
        /// </summary>
        public static ProjectBooking SelectById(int id)
        {
            ProjectBooking projectbooking = new ProjectBooking();            
            using(IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ScheduleID", _tableName, _ScheduleID);

                IDbCommand cmd = DataConnection.Command(conn, query);
				
				DataAccessObject.AddParameter(cmd, "ScheduleID", id);

                IDataReader reader = null;
			    conn.Open();
			    reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectbooking = ToObject(reader);
                }
            }

            if (projectbooking.ScheduleID > 0)
            {
                return LoadObject(projectbooking);
            }
            return null;
        }

		/// <summary>
		/// Returns rows whose column equals value. The column name comes from the enum member's
		/// name, so each ProjectBookingFields member must be spelled like a table column. Only the
		/// value is bound as a parameter.
		/// </summary>
		public static List<ProjectBooking> SelectBy(ProjectBookingFields fieldName, object value)
		{
            List<ProjectBooking> projectbookings = new List<ProjectBooking>();
            using (IDbConnection conn = DataConnection.Connection())
			{				
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);

                DataAccessObject.AddParameter(cmd, "@value", value);

                IDataReader reader = null;
                conn.Open();
                reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectbookings.Add(ToObject(reader));
                }				
			}
            return LoadObjects(projectbookings);
		}
		
		/// <summary>
		/// Like the equality overload but with a caller-chosen operator. CheckOperator validates
		/// the operator before it is spliced into the query, so an unsupported operator throws
		/// ArgumentException before the connection is opened.
		/// </summary>
		public static List<ProjectBooking> SelectBy(ProjectBookingFields fieldName, string operatorType, object value)
		{            	           
            List<ProjectBooking> projectbookings = new List<ProjectBooking>();
            using (IDbConnection conn = DataConnection.Connection())
            {

                // For example, fieldName StartTime with operatorType " >= " gives SELECT * FROM
                // ProjectBookings WHERE StartTime >= @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);

                DataAccessObject.AddParameter(cmd, "@value", value);

                IDataReader reader = null;
                conn.Open();
                reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectbookings.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectbookings);
		}
		
		/// <summary>
		/// Equality filter with rows sorted ascending by sortField, whose enum name is likewise
		/// used as the column name.
		/// </summary>
		public static List<ProjectBooking> SelectBy(ProjectBookingFields fieldName, object value, ProjectBookingFields sortField)
		{
            List<ProjectBooking> projectbookings = new List<ProjectBooking>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);

                DataAccessObject.AddParameter(cmd, "@value", value);

                IDataReader reader = null;
                conn.Open();
                reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectbookings.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectbookings);
		}
		
		public static List<ProjectBooking> SelectBy(ProjectBookingFields fieldName, string operatorType, object value, ProjectBookingFields sortField)
		{
            List<ProjectBooking> projectbookings = new List<ProjectBooking>();            
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);

                DataAccessObject.AddParameter(cmd, "@value", value);

                IDataReader reader = null;
                conn.Open();
                reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectbookings.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectbookings);
		}

        /// <summary>
        /// Inserts the booking and writes the database-generated key into its ScheduleID. Returns
        /// true when the insert affected a row.
        /// </summary>
        public static bool Insert(ref ProjectBooking projectbooking)
        {
            int rowAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ScheduleID is left out of the column list because the table generates it.
                // SCOPE_IDENTITY, a SQL Server function, returns the identity created in this
                // batch's scope, and its value is copied into the output parameter.
                string query = "INSERT INTO " + _tableName + " (" + _ResourceID + ", " + _CustomerID + ", " + _JobID + ", " + _Label + ", " + _StartTime + ", " + _EndTime + ", " + _Subject + ", " + _Description + ", " + _Status + ", " + _Location + ", " + _AllDay + ", " + _EventType + ", " + _RecurrenceInfo + ", " + _ReminderInfo + ", " + _Employee + ") VALUES (@ResourceID, @CustomerID, @JobID, @Label, @StartTime, @EndTime, @Subject, @Description, @Status, @Location, @AllDay, @EventType, @RecurrenceInfo, @ReminderInfo, @Employee) SET @ScheduleID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, query);

				DataAccessObject.AddParameter(cmd, "ResourceID", projectbooking.ResourceID);
				DataAccessObject.AddParameter(cmd, "CustomerID", projectbooking.CustomerID);
				DataAccessObject.AddParameter(cmd, "JobID", projectbooking.JobID);
				DataAccessObject.AddParameter(cmd, "Label", projectbooking.Label);
				DataAccessObject.AddParameter(cmd, "StartTime", projectbooking.StartTime);
				DataAccessObject.AddParameter(cmd, "EndTime", projectbooking.EndTime);
				DataAccessObject.AddParameter(cmd, "Subject", projectbooking.Subject);
				DataAccessObject.AddParameter(cmd, "Description", projectbooking.Description);
				DataAccessObject.AddParameter(cmd, "Status", projectbooking.Status);
				DataAccessObject.AddParameter(cmd, "Location", projectbooking.Location);
				DataAccessObject.AddParameter(cmd, "AllDay", projectbooking.AllDay);
				DataAccessObject.AddParameter(cmd, "EventType", projectbooking.EventType);
				DataAccessObject.AddParameter(cmd, "RecurrenceInfo", projectbooking.RecurrenceInfo);
				DataAccessObject.AddParameter(cmd, "ReminderInfo", projectbooking.ReminderInfo);
				DataAccessObject.AddParameter(cmd, "Employee", projectbooking.Employee);

                // Declared as an Int32 output parameter with no input value so the batch can fill
                // it. The reference taken next is read after execution.
                DataAccessObject.AddParameter(cmd, "ScheduleID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter p = (IDataParameter)cmd.Parameters["ScheduleID"];

                conn.Open();
                rowAffected = cmd.ExecuteNonQuery();
                // The output value is only available after ExecuteNonQuery returns, and the
                // unboxing cast requires that an int came back.
                projectbooking.ScheduleID = (int)p.Value;
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ScheduleID matches. Returns false when
        /// no row has that key.
        /// </summary>
        public static bool Update(ProjectBooking projectbooking)
        {
            int rowAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _ResourceID + "=@ResourceID, " + _CustomerID + "=@CustomerID, " + _JobID + "=@JobID, " + _Label + "=@Label, " + _StartTime + "=@StartTime, " + _EndTime + "=@EndTime, " + _Subject + "=@Subject, " + _Description + "=@Description, " + _Status + "=@Status, " + _Location + "=@Location, " + _AllDay + "=@AllDay, " + _EventType + "=@EventType, " + _RecurrenceInfo + "=@RecurrenceInfo, " + _ReminderInfo + "=@ReminderInfo, " + _Employee + "=@Employee WHERE " + _ScheduleID + "=@ScheduleID";
                IDbCommand cmd = DataConnection.Command(conn, query);

				DataAccessObject.AddParameter(cmd, "ScheduleID", projectbooking.ScheduleID);
				DataAccessObject.AddParameter(cmd, "ResourceID", projectbooking.ResourceID);
				DataAccessObject.AddParameter(cmd, "CustomerID", projectbooking.CustomerID);
				DataAccessObject.AddParameter(cmd, "JobID", projectbooking.JobID);
				DataAccessObject.AddParameter(cmd, "Label", projectbooking.Label);
				DataAccessObject.AddParameter(cmd, "StartTime", projectbooking.StartTime);
				DataAccessObject.AddParameter(cmd, "EndTime", projectbooking.EndTime);
				DataAccessObject.AddParameter(cmd, "Subject", projectbooking.Subject);
				DataAccessObject.AddParameter(cmd, "Description", projectbooking.Description);
				DataAccessObject.AddParameter(cmd, "Status", projectbooking.Status);
				DataAccessObject.AddParameter(cmd, "Location", projectbooking.Location);
				DataAccessObject.AddParameter(cmd, "AllDay", projectbooking.AllDay);
				DataAccessObject.AddParameter(cmd, "EventType", projectbooking.EventType);
				DataAccessObject.AddParameter(cmd, "RecurrenceInfo", projectbooking.RecurrenceInfo);
				DataAccessObject.AddParameter(cmd, "ReminderInfo", projectbooking.ReminderInfo);
				DataAccessObject.AddParameter(cmd, "Employee", projectbooking.Employee);
			
			    conn.Open();
				rowAffected = cmd.ExecuteNonQuery();
            }
			return rowAffected > 0;
		}
		
		/// <summary>
		/// Deletes by ScheduleID only, and the object's other fields are ignored. Returns false
		/// when no row matched.
		/// </summary>
		public static bool Delete(ProjectBooking projectbooking)
		{
			int rowAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ScheduleID", _tableName, _ScheduleID);

                IDbCommand cmd = DataConnection.Command(conn, query);

				DataAccessObject.AddParameter(cmd, "ScheduleID", projectbooking.ScheduleID);
			
			    conn.Open();
				rowAffected = cmd.ExecuteNonQuery();
            }
			return rowAffected > 0;
		}
	
		/// <summary>
		/// Maps the reader's current row to a new ProjectBooking. Every column is converted by
		/// parsing its string form, so values must print in a form that Int32.Parse, DateTime.Parse
		/// or bool.Parse accept under the current culture. For example, a bit column reads as True
		/// or False. Columns holding DBNull are skipped and keep the object's defaults.
		/// </summary>
		private static ProjectBooking ToObject(IDataReader reader)
		{
            ProjectBooking projectbooking = new ProjectBooking();
			// ScheduleID is parsed without a null check. DBNull prints as an empty string, so a
			// row with a null key throws FormatException.
			projectbooking.ScheduleID = Int32.Parse(reader[_ScheduleID].ToString());
			if (reader[_ResourceID] != System.DBNull.Value)
			projectbooking.ResourceID = Int32.Parse(reader[_ResourceID].ToString());
			if (reader[_CustomerID] != System.DBNull.Value)
			projectbooking.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
			if (reader[_JobID] != System.DBNull.Value)
			projectbooking.JobID = Int32.Parse(reader[_JobID].ToString());
			if (reader[_Label] != System.DBNull.Value)
			projectbooking.Label = Int32.Parse(reader[_Label].ToString());
			if (reader[_StartTime] != System.DBNull.Value)
			projectbooking.StartTime = DateTime.Parse(reader[_StartTime].ToString());
			if (reader[_EndTime] != System.DBNull.Value)
			projectbooking.EndTime = DateTime.Parse(reader[_EndTime].ToString());
			if (reader[_Subject] != System.DBNull.Value)
			projectbooking.Subject = reader[_Subject].ToString();
			if (reader[_Description] != System.DBNull.Value)
			projectbooking.Description = reader[_Description].ToString();
			if (reader[_Status] != System.DBNull.Value)
			projectbooking.Status = Int32.Parse(reader[_Status].ToString());
			if (reader[_Location] != System.DBNull.Value)
			projectbooking.Location = reader[_Location].ToString();
			if (reader[_AllDay] != System.DBNull.Value)
			projectbooking.AllDay = bool.Parse(reader[_AllDay].ToString());
			if (reader[_EventType] != System.DBNull.Value)
			projectbooking.EventType = Int32.Parse(reader[_EventType].ToString());
			if (reader[_RecurrenceInfo] != System.DBNull.Value)
			projectbooking.RecurrenceInfo = reader[_RecurrenceInfo].ToString();
			if (reader[_ReminderInfo] != System.DBNull.Value)
			projectbooking.ReminderInfo = reader[_ReminderInfo].ToString();
			if (reader[_Employee] != System.DBNull.Value)
			projectbooking.Employee = reader[_Employee].ToString();
			return projectbooking;
		}

        /// <summary>
        /// Returns the booking unchanged. It is the per-object step that every read path passes
        /// through after mapping.
        /// </summary>
        private static ProjectBooking LoadObject(ProjectBooking projectbooking)
		{
			return projectbooking;
		}

        /// <summary>
        /// Builds a new list with LoadObject applied to each item in order. The items are the same
        /// instances, since LoadObject returns its argument.
        /// </summary>
        private static List<ProjectBooking> LoadObjects(List<ProjectBooking> projectbookings)
		{
            List<ProjectBooking> projectbookingCollection = new List<ProjectBooking>();
            foreach (ProjectBooking projectbooking in projectbookings)
			{
				projectbookingCollection.Add(LoadObject(projectbooking));
			}			
			return projectbookingCollection;
		}

        /// <summary>
        /// Normalises and validates an operator before it is concatenated into SQL. Trimming and
        /// uppercasing mean " like " becomes "LIKE" and passes, while "==" is not in the list and
        /// throws. Null becomes the empty string, which is never listed, so it also throws.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            string op = operatorType == null ? string.Empty : operatorType.Trim().ToUpperInvariant();
            if (Array.IndexOf(_allowedOperators, op) < 0)
            {
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");
            }
            return op;
        }
    }
}
