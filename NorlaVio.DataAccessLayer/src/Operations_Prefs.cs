/*
 * Maps rows of the Operations_Prefs table to and from NorlaVio.BusinessEntities.Operations_Prefs
 * objects using SQL text built at run time and bound parameters. Each read method opens its own
 * connection and runs a SELECT. It turns each row into an entity through ToObject, then passes the
 * results through LoadObjects or LoadObject, which hand the same entities back unchanged. The
 * write methods build INSERT, UPDATE and DELETE statements from the same column-name fields, bind
 * entity properties as parameters and report success as a positive affected-row count. The
 * column-name fields tie the SQL text to the reader lookups, so a column must be named identically
 * in the query builders and in ToObject.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Has only static members, so callers use it without creating an instance. AddParameter and
    /// CheckOperator are called unqualified and are not declared here, so they come from the
    /// DataAccessObject base chain.
    /// </summary>
    public class Operations_Prefs : DataAccessObject
    {
        #region Private Members

        /// <summary>
        /// The table name is spliced straight into every statement's text rather than bound as a
        /// parameter, because SQL parameters can carry values but not identifiers such as table or
        /// column names.
        /// </summary>
        private static string _tableName = "Operations_Prefs";

        //Operations_Prefs fields
        private static string _ID = "ID";
        /// <summary>
        /// Each of these fields holds an exact column name, used both in SQL text and in the reader
        /// lookups in ToObject. A renamed column must change here, and the name must still match
        /// what SELECT * returns, or the reader indexer throws when the row is converted.
        /// </summary>
        private static string _Organisation = "Organisation";
        /// <summary>
        /// TradingAs is read back as plain text, while Organisation just above is parsed as an int.
        /// </summary>
        private static string _TradingAs = "TradingAs";

        /// <summary>
        /// LastTimesheetNum is read back as text by ToObject, unlike the int-parsed form field and
        /// the decimal hour fields in the same group.
        /// </summary>
        private static string _LastTimesheetNum = "LastTimesheetNum";
        /// <summary>
        /// Read back with DateTime.Parse, so it goes through the same culture round trip as the
        /// other date columns.
        /// </summary>
        private static string _LastTimesheetDate = "LastTimesheetDate";
        private static string _TimesheetPrefix = "TimesheetPrefix";
        /// <summary>
        /// This and the other Auto, EveryChange and Notif flags in the group are all converted with
        /// bool.Parse in ToObject.
        /// </summary>
        private static string _AutoTimesheetNum = "AutoTimesheetNum";
        private static string _AutoTimesheetEmail = "AutoTimesheetEmail";
        private static string _TimesheetEveryChange = "TimesheetEveryChange";
        private static string _TimesheetClientNotif = "TimesheetClientNotif";
        private static string _TimesheetCustNotif = "TimesheetCustNotif";
        private static string _TimesheetSuperNotif = "TimesheetSuperNotif";
        /// <summary>
        /// The notification e-mail column is kept as a single text value; nothing in this class
        /// splits it or checks it.
        /// </summary>
        private static string _TimesheetNotificationEmails = "TimesheetNotificationEmails";
        private static string _CertAlertsAddress = "CertAlertsAddress";
        private static string _TimesheetForm = "TimesheetForm";
        /// <summary>
        /// ShiftHours through OverTime2 are converted with decimal.Parse in ToObject.
        /// </summary>
        private static string _ShiftHours = "ShiftHours";
        private static string _ShiftMaxHours = "ShiftMaxHours";
        private static string _OrdinaryHours = "OrdinaryHours";
        private static string _OverTime1 = "OverTime1";
        private static string _OverTime2 = "OverTime2";
        /// <summary>
        /// OverTimePaid sits with the hour fields but is parsed as an int, not a decimal.
        /// </summary>
        private static string _OverTimePaid = "OverTimePaid";

        /// <summary>
        /// The Prestart group mirrors the Timesheet group column for column, without the hour
        /// fields, and ToObject parses each column the same way as its Timesheet counterpart.
        /// </summary>
        private static string _LastPrestartNum = "LastPrestartNum";
        private static string _LastPrestartDate = "LastPrestartDate";
        private static string _PrestartPrefix = "PrestartPrefix";
        private static string _AutoPrestartNum = "AutoPrestartNum";
        private static string _AutoPrestartEmail = "AutoPrestartEmail";
        private static string _PrestartEveryChange = "PrestartEveryChange";
        private static string _PrestartClientNotif = "PrestartClientNotif";
        private static string _PrestartCustNotif = "PrestartCustNotif";
        private static string _PrestartSuperNotif = "PrestartSuperNotif";
        private static string _PrestartNotificationEmails = "PrestartNotificationEmails";
        private static string _PrestartForm = "PrestartForm";

        /// <summary>
        /// The Incident group has the same layout and parsing rules as the Prestart group above.
        /// </summary>
        private static string _LastIncidentNum = "LastIncidentNum";
        private static string _LastIncidentDate = "LastIncidentDate";
        private static string _IncidentPrefix = "IncidentPrefix";
        private static string _AutoIncidentNum = "AutoIncidentNum";
        private static string _AutoIncidentEmail = "AutoIncidentEmail";
        private static string _IncidentEveryChange = "IncidentEveryChange";
        private static string _IncidentClientNotif = "IncidentClientNotif";
        private static string _IncidentCustNotif = "IncidentCustNotif";
        private static string _IncidentSuperNotif = "IncidentSuperNotif";
        private static string _IncidentNotificationEmails = "IncidentNotificationEmails";
        private static string _IncidentForm = "IncidentForm";

        /// <summary>
        /// The Display flags and EQPCheckServiceRequirements are all converted with bool.Parse.
        /// INSERT, UPDATE and ToObject list them in a different order from these declarations. This
        /// has no effect, because each statement pairs columns with placeholders by matching name
        /// or matching position within itself.
        /// </summary>
        private static string _DisplayATM = "DisplayATM";
        private static string _DisplayInspections = "DisplayInspections";
        private static string _DisplayCertifications = "DisplayCertifications";
        private static string _DisplayLicenses = "DisplayLicenses";
        private static string _DisplayProjects = "DisplayProjects";
        private static string _DisplaySafety = "DisplaySafety";
        private static string _DisplayServices = "DisplayServices";
        private static string _DisplaySOPs = "DisplaySOPs";
        private static string _EQPCheckServiceRequirements = "EQPCheckServiceRequirements";

        /// <summary>
        /// The audit columns are written from the entity like any other value. Nothing in this
        /// class stamps UpdateUser or Updated automatically, so the caller has to set them before
        /// Insert or Update.
        /// </summary>
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
        #endregion

        #region Methodss

        #region SelectAll

        /// <summary>
        /// Gets a complete collection of Operations_Prefs objects from the database.
        /// </summary>
        /// <returns>A collection of Operations_Prefs objects.</returns>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectAll()
        {
            // The list starts empty, so a table with no rows gives an empty list rather than null.
            List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

            // The using block disposes the connection when reading ends, including when an
            // exception is thrown. Every row is converted inside it because the reader needs the
            // connection open.
            using (IDbConnection conn = DataConnection.Connection())
            {
                // There is no WHERE or ORDER BY, so every row comes back in whatever order the
                // database chooses.
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);

                // The connection is opened only after the command is built, right before
                // execution, which keeps the time it is held open short.
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                // Read moves to the next row on each call and returns false after the last one, so
                // each row is converted exactly once.
                while (reader.Read())
                {
                    // ToObject reads the reader's current row by column name and throws if an
                    // expected column is missing from the SELECT * result.
                    result.Add(ToObject(reader));
                }
            }

            //Load all dependent objects		
            result = LoadObjects(result);

            // The returned list is the new one built by LoadObjects, holding the same entity
            // references in the same order.
            return result;
        }

        #endregion

        #region SelectById

        /// <summary>
        /// Gets a single Operations_Prefs from the database by its Id.
        /// </summary>
        /// <returns>An object of type Operations_Prefs.</returns>
        public static NorlaVio.BusinessEntities.Operations_Prefs SelectById(int id)
        {
            // Starts from a fresh entity so the ID check after the loop has something to test when
            // no row matches.
            NorlaVio.BusinessEntities.Operations_Prefs result = new NorlaVio.BusinessEntities.Operations_Prefs();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // String.Format puts in only the table and key column names; the id itself is sent
                // as the @ID parameter. With the fields above this gives SELECT * FROM
                // Operations_Prefs WHERE ID=@ID.
                string query = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                // The id is bound as a value, so any integer is sent as is. An id that matches no
                // row leaves result as the freshly built entity, which leads to the null return
                // below.
                AddParameter(cmd, "ID", id);

                conn.Open();
                // The reader is consumed inside the using block, before the connection is
                // disposed.
                IDataReader reader = cmd.ExecuteReader();

                // If more than one row came back, each would overwrite result and only the last
                // row read would be kept.
                while (reader.Read())
                {
                    result = ToObject(reader);
                }

            }
            //Load all dependent objects	
            if (result.ID > 0)
            {
                // Taken only when the entity has a positive ID, which is the sign that a row was
                // actually read. A stored row whose ID is zero or negative is therefore reported
                // as not found as well.
                return LoadObject(result);
            }
            else
            {
                // Callers get null, not an empty entity, for a missing id, so they must check the
                // result before using it.
                return null;
            }
        }

        #endregion
        #region SelectBy (1 Arg)

        /// <summary>
        /// Gets a collection of Operations_Prefs using the given condition.
        /// </summary>
        /// <returns>A collection of Operations_Prefs objects.</returns>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName, Object value)
        {
			// An empty result list is returned when no row satisfies the condition.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
				// fieldName is an enum, so concatenation writes its member name as the column
				// name, and each member must be spelled exactly like its column. For a member
				// named TradingAs the text becomes SELECT * FROM Operations_Prefs WHERE TradingAs
				// = @value. An enum value with no named member would be written as a number.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                // The value is sent as a parameter, not spliced into the text, so strings, dates
                // and numbers need no quoting or escaping here.
                AddParameter(cmd,"@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Each matching row becomes its own entity, in the order the reader returns
                    // them.
                    result.Add(ToObject(reader));
                }
            }
			
			 //Load all dependent objects		
            result = LoadObjects(result);

            // The list from LoadObjects holds the same entities in the same order.
            return result;
        }

		/// <summary>
        /// Gets a collection of Operations_Prefs using the given condition.
        /// </summary>
        /// <returns>A collection of Operations_Prefs objects.</returns>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName, string operatorType, Object value)
        {
			// Same flow as the equality overload, except the comparison operator is supplied by
			// the caller.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
				// operatorType goes through CheckOperator before it is placed between the column
				// name and @value. The comparison is whatever text CheckOperator returns, while
				// the value is still bound as a parameter.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                // The single value parameter is named @value, matching the placeholder written
                // just before it.
                AddParameter(cmd,"@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Rows are converted one at a time while the connection is open.
                    result.Add(ToObject(reader));
                }
            }
			
			 //Load all dependent objects		
            result = LoadObjects(result);

            // The result is ordered however the database returned the rows, because this overload
            // adds no ORDER BY.
            return result;
        }

		#endregion
		
		#region SelectBy (2 Args)

		/// <summary>
		/// Gets a collection of Operations_Prefs using the given condition.
		/// </summary>
		/// <returns>A collection of Operations_Prefs objects.</returns>
		public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName1, string operatorType1, Object value1, Operations_PrefsFields fieldName2, string operatorType2, Object value2)
		{
			// An empty list comes back when no row meets both conditions.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

			using (IDbConnection conn = DataConnection.Connection())
			{
				// The two conditions are always joined with AND in this overload; the overload
				// that takes joinOperand is the one for other combinations. For example, if both
				// fields render as Organisation and CheckOperator returns >= and <=, the text
				// becomes WHERE Organisation >= @value1 AND Organisation <= @value2.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(conn, query);
				// Each condition gets its own parameter name, @value1 and @value2, so one column
				// can be compared against two different values in the same query.
				AddParameter(cmd,"@value1", value1);
				AddParameter(cmd,"@value2", value2);

				// The connection opens only after both parameters are attached.
				conn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			
			 //Load all dependent objects		
			result = LoadObjects(result);

			// The returned entities pass through LoadObjects like those of every other SelectBy
			// overload.
			return result;
		}
		
		/// <summary>
		/// Gets a collection of Operations_Prefs using the given condition.
		/// </summary>
		/// <returns>A collection of Operations_Prefs objects.</returns>
		public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName1, string operatorType1, Object value1, string joinOperand , Operations_PrefsFields fieldName2, string operatorType2, Object value2)
		{
			// An empty list comes back when the combined condition matches nothing.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is placed between the two conditions as given and is not passed
				// through CheckOperator, so it has to be a valid SQL connective such as AND or OR.
				// The doubled spaces around it make no difference to SQL.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(conn, query);
				// The parameter names must match the @value1 and @value2 placeholders in the text
				// above.
				AddParameter(cmd,"@value1", value1);
				AddParameter(cmd,"@value2", value2);

				conn.Open();
				IDataReader reader = cmd.ExecuteReader();

				// Each matching row is converted in turn and added to the list.
				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			
			 //Load all dependent objects		
			result = LoadObjects(result);

			// The result is in reader order, since this overload adds no sorting.
			return result;
		}

		#endregion

		#region SelectBy (3 Args)

		/// <summary>
		/// Gets a collection of Operations_Prefs using the given condition.
		/// </summary>
		/// <returns>A collection of Operations_Prefs objects.</returns>
		public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName1, string operatorType1, Object value1, string joinOperand1, Operations_PrefsFields fieldName2, string operatorType2, Object value2, string joinOperand2, Operations_PrefsFields fieldName3, string operatorType3, Object value3)
		{
			// An empty list comes back when the three-part condition matches nothing.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

			using (IDbConnection conn = DataConnection.Connection())
			{
				// No parentheses are added, so SQL precedence decides the grouping. With
				// joinOperand1 set to OR and joinOperand2 set to AND, the text reads A OR B AND C.
				// SQL evaluates that as A OR (B AND C), not (A OR B) AND C. Callers needing the
				// other grouping cannot get it from this overload.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand cmd = DataConnection.Command(conn, query);
				// Three separately named parameters, one per condition, so each placeholder gets
				// its own value.
				AddParameter(cmd,"@value1", value1);
				AddParameter(cmd,"@value2", value2);
				AddParameter(cmd,"@value3", value3);

				conn.Open();
				IDataReader reader = cmd.ExecuteReader();

				// Rows are read and converted while the connection is still open.
				while (reader.Read())
				{
					result.Add(ToObject(reader));
				}
			}
			
			 //Load all dependent objects		
			result = LoadObjects(result);

			// The returned list keeps the reader's row order after LoadObjects.
			return result;
		}

		#endregion

        #region SelectBy SortBy (2 Args)

        /// <summary>
        /// Gets a collection of Operations_Prefs using the given condition.
        /// </summary>
        /// <returns>A collection of Operations_Prefs objects.</returns>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName, Object value, Operations_PrefsFields sortField)
        {
            // An empty list comes back when no row equals the value.
            List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // sortField is also written by its enum member name, and no direction is given, so
                // rows are sorted ascending, SQL's default. LoadObjects keeps this order in the
                // returned list.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                // Only the filter value is a parameter; the sort column is part of the text.
                AddParameter(cmd,"@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Rows are added in sorted order, so list position reflects the ORDER BY.
                    result.Add(ToObject(reader));
                }
            }

            //Load all dependent objects		
            result = LoadObjects(result);

            // The sorted order from the query is kept in the list that is returned.
            return result;
        }

        /// <summary>
        /// Gets a collection of Operations_Prefs using the given condition.
        /// </summary>
        /// <returns>A collection of Operations_Prefs objects.</returns>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> SelectBy(Operations_PrefsFields fieldName, string operatorType, Object value, Operations_PrefsFields sortField)
        {
            // Combines a caller-chosen comparison operator with ascending ordering on sortField.
            List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator goes through CheckOperator and both column names come from enum
                // member names. For example, with fieldName rendering as Organisation,
                // CheckOperator returning >, and sortField rendering as TradingAs, the text is
                // SELECT * FROM Operations_Prefs WHERE Organisation > @value ORDER BY TradingAs.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                // The filter value is bound as @value, matching the placeholder in the text.
                AddParameter(cmd,"@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // Entities arrive in ORDER BY order and are appended in that order.
                    result.Add(ToObject(reader));
                }
            }

            //Load all dependent objects		
            result = LoadObjects(result);

            // LoadObjects keeps the sorted order in the list it returns.
            return result;
        }
		
		#endregion

		#region Insert
		
		/// <summary>
        /// Inserts a Operations_Prefs in the database.
        /// </summary>
        /// <returns>A boolean value indicating if the insert succeeded or not.</returns>
        public static bool Insert(ref NorlaVio.BusinessEntities.Operations_Prefs operations_prefs)
        {
            // Holds the affected-row count from ExecuteNonQuery for the success check at the end.
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list and the VALUES list are matched by position. A column added here
                // needs its placeholder at the same position in VALUES, an AddParameter call, a
                // SET entry in Update and a read in ToObject. ID is left out because
                // SCOPE_IDENTITY, a SQL Server function, returns the identity value just inserted
                // in the current scope, and the trailing SET copies it into the @ID output
                // parameter.
                string query = @"INSERT INTO " + _tableName + @" ("
                             + _Organisation + ", " 
                             + _TradingAs + ", " 
                             + _LastTimesheetNum + ", " 
                             + _LastTimesheetDate + ", " 
                             + _TimesheetPrefix + ", " 
                             + _AutoTimesheetNum + ", " 
                             + _AutoTimesheetEmail + ", " 
                             + _TimesheetEveryChange + ", " 
                             + _TimesheetClientNotif + ", " 
                             + _TimesheetCustNotif + ", " 
                             + _TimesheetSuperNotif + ", " 
                             + _TimesheetNotificationEmails + ", " 
                             + _CertAlertsAddress + ", " 
                             + _TimesheetForm + ", " 
                             + _ShiftHours + ", " 
                             + _ShiftMaxHours + ", " 
                             + _OrdinaryHours + ", " 
                             + _OverTime1 + ", " 
                             + _OverTime2 + ", " 
                             + _OverTimePaid + ", " 
                             + _LastPrestartNum + ", " 
                             + _LastPrestartDate + ", " 
                             + _PrestartPrefix + ", " 
                             + _AutoPrestartNum + ", " 
                             + _AutoPrestartEmail + ", " 
                             + _PrestartEveryChange + ", " 
                             + _PrestartClientNotif + ", " 
                             + _PrestartCustNotif + ", " 
                             + _PrestartSuperNotif + ", " 
                             + _PrestartNotificationEmails + ", " 
                             + _PrestartForm + ", " 
                             + _LastIncidentNum + ", " 
                             + _LastIncidentDate + ", " 
                             + _IncidentPrefix + ", " 
                             + _AutoIncidentNum + ", " 
                             + _AutoIncidentEmail + ", " 
                             + _IncidentEveryChange + ", " 
                             + _IncidentClientNotif + ", " 
                             + _IncidentCustNotif + ", " 
                             + _IncidentSuperNotif + ", " 
                             + _IncidentNotificationEmails + ", " 
                             + _IncidentForm + ", " 
                             + _DisplayInspections + ", " 
                             + _DisplayCertifications + ", " 
                             + _DisplayLicenses + ", " 
                             + _DisplaySOPs + ", "
                             + _EQPCheckServiceRequirements + ", "
                             + _DisplayATM + ", "
                             + _DisplaySafety + ", "
                             + _DisplayProjects + ", "
                             + _DisplayServices + ", "
                             + _UpdateUser + ", "
                             + _Updated + @") 
                                VALUES (@Organisation, @TradingAs, @LastTimesheetNum, @LastTimesheetDate, @TimesheetPrefix, @AutoTimesheetNum, @AutoTimesheetEmail, @TimesheetEveryChange, @TimesheetClientNotif, @TimesheetCustNotif, @TimesheetSuperNotif, @TimesheetNotificationEmails, @CertAlertsAddress, @TimesheetForm, 
                                @ShiftHours, @ShiftMaxHours, @OrdinaryHours, @OverTime1, @OverTime2, @OverTimePaid, @LastPrestartNum, @LastPrestartDate, @PrestartPrefix, @AutoPrestartNum, @AutoPrestartEmail, @PrestartEveryChange, @PrestartClientNotif, @PrestartCustNotif, @PrestartSuperNotif, @PrestartNotificationEmails, @PrestartForm, 
                                @LastIncidentNum, @LastIncidentDate, @IncidentPrefix, @AutoIncidentNum, @AutoIncidentEmail, @IncidentEveryChange, @IncidentClientNotif, @IncidentCustNotif, @IncidentSuperNotif, @IncidentNotificationEmails, @IncidentForm,
                                @DisplayInspections, @DisplayCertifications, @DisplayLicenses, @DisplaySOPs, @EQPCheckServiceRequirements, @DisplayATM, @DisplaySafety, @DisplayProjects, @DisplayServices, @UpdateUser, @Updated)"
                                + @" SET @ID = SCOPE_IDENTITY();";

                // The whole text, INSERT and SET, runs as one command, so the identity is read in
                // the same scope as the insert.
                IDbCommand cmd = DataConnection.Command(conn, query);
                 
                // Each name here matches one @ placeholder in the VALUES list by name, so these
                // calls need not follow the column order of the text.
                AddParameter(cmd,"Organisation",operations_prefs.Organisation);
                AddParameter(cmd,"TradingAs",operations_prefs.TradingAs);
                AddParameter(cmd,"LastTimesheetNum",operations_prefs.LastTimesheetNum);
                AddParameter(cmd,"LastTimesheetDate",operations_prefs.LastTimesheetDate);
                AddParameter(cmd,"TimesheetPrefix",operations_prefs.TimesheetPrefix);
                AddParameter(cmd,"AutoTimesheetNum",operations_prefs.AutoTimesheetNum);
                AddParameter(cmd,"AutoTimesheetEmail",operations_prefs.AutoTimesheetEmail);
                AddParameter(cmd,"TimesheetEveryChange",operations_prefs.TimesheetEveryChange);
                AddParameter(cmd,"TimesheetClientNotif",operations_prefs.TimesheetClientNotif);
                AddParameter(cmd,"TimesheetCustNotif",operations_prefs.TimesheetCustNotif);
                AddParameter(cmd,"TimesheetSuperNotif",operations_prefs.TimesheetSuperNotif);
                AddParameter(cmd,"TimesheetNotificationEmails",operations_prefs.TimesheetNotificationEmails);
                AddParameter(cmd,"CertAlertsAddress",operations_prefs.CertAlertsAddress);
                AddParameter(cmd,"TimesheetForm",operations_prefs.TimesheetForm);
                AddParameter(cmd,"ShiftHours",operations_prefs.ShiftHours);
                AddParameter(cmd,"ShiftMaxHours",operations_prefs.ShiftMaxHours);
                AddParameter(cmd,"OrdinaryHours",operations_prefs.OrdinaryHours);
                AddParameter(cmd,"OverTime1",operations_prefs.OverTime1);
                AddParameter(cmd,"OverTime2",operations_prefs.OverTime2);
                AddParameter(cmd,"OverTimePaid",operations_prefs.OverTimePaid);
                AddParameter(cmd,"LastPrestartNum",operations_prefs.LastPrestartNum);
                AddParameter(cmd,"LastPrestartDate",operations_prefs.LastPrestartDate);
                AddParameter(cmd,"PrestartPrefix",operations_prefs.PrestartPrefix);
                AddParameter(cmd,"AutoPrestartNum",operations_prefs.AutoPrestartNum);
                AddParameter(cmd,"AutoPrestartEmail",operations_prefs.AutoPrestartEmail);
                AddParameter(cmd,"PrestartEveryChange",operations_prefs.PrestartEveryChange);
                AddParameter(cmd,"PrestartClientNotif",operations_prefs.PrestartClientNotif);
                AddParameter(cmd,"PrestartCustNotif",operations_prefs.PrestartCustNotif);
                AddParameter(cmd,"PrestartSuperNotif",operations_prefs.PrestartSuperNotif);
                AddParameter(cmd,"PrestartNotificationEmails",operations_prefs.PrestartNotificationEmails);
                AddParameter(cmd,"PrestartForm",operations_prefs.PrestartForm);
                AddParameter(cmd,"LastIncidentNum",operations_prefs.LastIncidentNum);
                AddParameter(cmd,"LastIncidentDate",operations_prefs.LastIncidentDate);
                AddParameter(cmd,"IncidentPrefix",operations_prefs.IncidentPrefix);
                AddParameter(cmd,"AutoIncidentNum",operations_prefs.AutoIncidentNum);
                AddParameter(cmd,"AutoIncidentEmail",operations_prefs.AutoIncidentEmail);
                AddParameter(cmd,"IncidentEveryChange",operations_prefs.IncidentEveryChange);
                AddParameter(cmd,"IncidentClientNotif",operations_prefs.IncidentClientNotif);
                AddParameter(cmd,"IncidentCustNotif",operations_prefs.IncidentCustNotif);
                AddParameter(cmd,"IncidentSuperNotif",operations_prefs.IncidentSuperNotif);
                AddParameter(cmd,"IncidentNotificationEmails",operations_prefs.IncidentNotificationEmails);
                AddParameter(cmd,"IncidentForm",operations_prefs.IncidentForm);
                AddParameter(cmd,"DisplayInspections",operations_prefs.DisplayInspections);
                AddParameter(cmd,"DisplayCertifications",operations_prefs.DisplayCertifications);
                AddParameter(cmd,"DisplayLicenses",operations_prefs.DisplayLicenses);
                AddParameter(cmd,"DisplaySOPs",operations_prefs.DisplaySOPs);
                AddParameter(cmd,"EQPCheckServiceRequirements",operations_prefs.EQPCheckServiceRequirements);
                AddParameter(cmd,"DisplayATM",operations_prefs.DisplayATM);
                AddParameter(cmd,"DisplaySafety",operations_prefs.DisplaySafety);
                AddParameter(cmd,"DisplayProjects",operations_prefs.DisplayProjects);
                AddParameter(cmd,"DisplayServices",operations_prefs.DisplayServices);
                AddParameter(cmd,"UpdateUser",operations_prefs.UpdateUser);
                // Updated is sent exactly as the entity holds it; this method sets no timestamp
                // itself.
                AddParameter(cmd,"Updated",operations_prefs.Updated);
                // This output parameter is typed Int32 and carries no input value. The database
                // fills it when SET @ID = SCOPE_IDENTITY() runs after the insert.
                AddParameter(cmd,"ID",null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read after execution.
                // The lookup uses the key ID, so it only works if AddParameter registers the
                // parameter under that exact name.
                IDataParameter identityParam = ((IDataParameter) (cmd.Parameters["ID"]));

                // The connection is opened only after every parameter is in place.
                conn.Open();

				//ExecuteNonQuery is used, because the @ID output 
				//parameter retrieves the inserted Id.
                result = cmd.ExecuteNonQuery();
                // The (int) cast unboxes Value, so the output must hold a boxed Int32. If
                // ExecuteNonQuery throws, this line is never reached and the entity keeps its old
                // ID. The ref parameter makes sure the caller's variable sees the new ID.
                operations_prefs.ID = (int)identityParam.Value;
            }

			// A one-row INSERT reports 1 affected row, and the SET statement adds nothing to that
			// count, so success means result is 1. If the connection suppresses row counts with
			// SET NOCOUNT ON, ExecuteNonQuery returns -1 and this reports false even though a row
			// was written.
			return ( result > 0 );
		}

		#endregion
				
		#region Update

		/// <summary>
        /// Updates a Operations_Prefs in the database.
        /// </summary>
        /// <returns>A boolean value indicating if the update succeeded or not.</returns>
        public static bool Update(NorlaVio.BusinessEntities.Operations_Prefs operations_prefs)
        {
            // Holds the affected-row count that decides the boolean result.
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
				// Every column except ID is overwritten, so the entity must be fully populated;
				// any property left at its default is written over whatever the row held. For
				// example, an entity loaded by SelectById with only TradingAs changed writes back
				// all its loaded values plus the new TradingAs. The WHERE on ID limits the change
				// to that key's row.
				string query = @"UPDATE " + _tableName + @" SET "
                             + _Organisation + "=@Organisation, " 
                             + _TradingAs + "=@TradingAs, " 
                             + _LastTimesheetNum + "=@LastTimesheetNum, " 
                             + _LastTimesheetDate + "=@LastTimesheetDate, " 
                             + _TimesheetPrefix + "=@TimesheetPrefix, " 
                             + _AutoTimesheetNum + "=@AutoTimesheetNum, " 
                             + _AutoTimesheetEmail + "=@AutoTimesheetEmail, " 
                             + _TimesheetEveryChange + "=@TimesheetEveryChange, " 
                             + _TimesheetClientNotif + "=@TimesheetClientNotif, " 
                             + _TimesheetCustNotif + "=@TimesheetCustNotif, " 
                             + _TimesheetSuperNotif + "=@TimesheetSuperNotif, " 
                             + _TimesheetNotificationEmails + "=@TimesheetNotificationEmails, " 
                             + _CertAlertsAddress + "=@CertAlertsAddress, " 
                             + _TimesheetForm + "=@TimesheetForm, " 
                             + _ShiftHours + "=@ShiftHours, " 
                             + _ShiftMaxHours + "=@ShiftMaxHours, " 
                             + _OrdinaryHours + "=@OrdinaryHours, " 
                             + _OverTime1 + "=@OverTime1, " 
                             + _OverTime2 + "=@OverTime2, " 
                             + _OverTimePaid + "=@OverTimePaid, " 
                             + _LastPrestartNum + "=@LastPrestartNum, " 
                             + _LastPrestartDate + "=@LastPrestartDate, " 
                             + _PrestartPrefix + "=@PrestartPrefix, " 
                             + _AutoPrestartNum + "=@AutoPrestartNum, " 
                             + _AutoPrestartEmail + "=@AutoPrestartEmail, " 
                             + _PrestartEveryChange + "=@PrestartEveryChange, " 
                             + _PrestartClientNotif + "=@PrestartClientNotif, " 
                             + _PrestartCustNotif + "=@PrestartCustNotif, " 
                             + _PrestartSuperNotif + "=@PrestartSuperNotif, " 
                             + _PrestartNotificationEmails + "=@PrestartNotificationEmails, " 
                             + _PrestartForm + "=@PrestartForm, " 
                             + _LastIncidentNum + "=@LastIncidentNum, " 
                             + _LastIncidentDate + "=@LastIncidentDate, " 
                             + _IncidentPrefix + "=@IncidentPrefix, " 
                             + _AutoIncidentNum + "=@AutoIncidentNum, " 
                             + _AutoIncidentEmail + "=@AutoIncidentEmail, " 
                             + _IncidentEveryChange + "=@IncidentEveryChange, " 
                             + _IncidentClientNotif + "=@IncidentClientNotif, " 
                             + _IncidentCustNotif + "=@IncidentCustNotif, " 
                             + _IncidentSuperNotif + "=@IncidentSuperNotif, " 
                             + _IncidentNotificationEmails + "=@IncidentNotificationEmails, " 
                             + _IncidentForm + "=@IncidentForm, " 
                             + _DisplayInspections + "=@DisplayInspections, " 
                             + _DisplayCertifications + "=@DisplayCertifications, " 
                             + _DisplayLicenses + "=@DisplayLicenses, " 
                             + _DisplaySOPs + "=@DisplaySOPs, " 
                             + _EQPCheckServiceRequirements + "=@EQPCheckServiceRequirements, " 
                             + _DisplayATM + "=@DisplayATM, " 
                             + _DisplaySafety + "=@DisplaySafety, " 
                             + _DisplayProjects + "=@DisplayProjects, " 
                             + _DisplayServices + "=@DisplayServices, " 
                             + _UpdateUser + "=@UpdateUser, " 
                             + _Updated + @"=@Updated WHERE " + _ID + "=@ID";

				// The command carries the one long statement; no separate reads happen before or
				// after the update.
				IDbCommand cmd = DataConnection.Command(conn, query);

				// ID is bound first, but parameters are matched to placeholders by name, so its
				// position in the list does not matter. An ID that matches no row makes the UPDATE
				// affect nothing, and the method then returns false.
				AddParameter(cmd,"ID", operations_prefs.ID);
                // The remaining parameter names must match the @ placeholders in the SET list
                // exactly; a missing one leaves its placeholder unbound.
                AddParameter(cmd,"Organisation",operations_prefs.Organisation);
                AddParameter(cmd,"TradingAs",operations_prefs.TradingAs);
                AddParameter(cmd,"LastTimesheetNum",operations_prefs.LastTimesheetNum);
                AddParameter(cmd,"LastTimesheetDate",operations_prefs.LastTimesheetDate);
                AddParameter(cmd,"TimesheetPrefix",operations_prefs.TimesheetPrefix);
                AddParameter(cmd,"AutoTimesheetNum",operations_prefs.AutoTimesheetNum);
                AddParameter(cmd,"AutoTimesheetEmail",operations_prefs.AutoTimesheetEmail);
                AddParameter(cmd,"TimesheetEveryChange",operations_prefs.TimesheetEveryChange);
                AddParameter(cmd,"TimesheetClientNotif",operations_prefs.TimesheetClientNotif);
                AddParameter(cmd,"TimesheetCustNotif",operations_prefs.TimesheetCustNotif);
                AddParameter(cmd,"TimesheetSuperNotif",operations_prefs.TimesheetSuperNotif);
                AddParameter(cmd,"TimesheetNotificationEmails",operations_prefs.TimesheetNotificationEmails);
                AddParameter(cmd,"CertAlertsAddress",operations_prefs.CertAlertsAddress);
                AddParameter(cmd,"TimesheetForm",operations_prefs.TimesheetForm);
                AddParameter(cmd,"ShiftHours",operations_prefs.ShiftHours);
                AddParameter(cmd,"ShiftMaxHours",operations_prefs.ShiftMaxHours);
                AddParameter(cmd,"OrdinaryHours",operations_prefs.OrdinaryHours);
                AddParameter(cmd,"OverTime1",operations_prefs.OverTime1);
                AddParameter(cmd,"OverTime2",operations_prefs.OverTime2);
                AddParameter(cmd,"OverTimePaid",operations_prefs.OverTimePaid);
                AddParameter(cmd,"LastPrestartNum",operations_prefs.LastPrestartNum);
                AddParameter(cmd,"LastPrestartDate",operations_prefs.LastPrestartDate);
                AddParameter(cmd,"PrestartPrefix",operations_prefs.PrestartPrefix);
                AddParameter(cmd,"AutoPrestartNum",operations_prefs.AutoPrestartNum);
                AddParameter(cmd,"AutoPrestartEmail",operations_prefs.AutoPrestartEmail);
                AddParameter(cmd,"PrestartEveryChange",operations_prefs.PrestartEveryChange);
                AddParameter(cmd,"PrestartClientNotif",operations_prefs.PrestartClientNotif);
                AddParameter(cmd,"PrestartCustNotif",operations_prefs.PrestartCustNotif);
                AddParameter(cmd,"PrestartSuperNotif",operations_prefs.PrestartSuperNotif);
                AddParameter(cmd,"PrestartNotificationEmails",operations_prefs.PrestartNotificationEmails);
                AddParameter(cmd,"PrestartForm",operations_prefs.PrestartForm);
                AddParameter(cmd,"LastIncidentNum",operations_prefs.LastIncidentNum);
                AddParameter(cmd,"LastIncidentDate",operations_prefs.LastIncidentDate);
                AddParameter(cmd,"IncidentPrefix",operations_prefs.IncidentPrefix);
                AddParameter(cmd,"AutoIncidentNum",operations_prefs.AutoIncidentNum);
                AddParameter(cmd,"AutoIncidentEmail",operations_prefs.AutoIncidentEmail);
                AddParameter(cmd,"IncidentEveryChange",operations_prefs.IncidentEveryChange);
                AddParameter(cmd,"IncidentClientNotif",operations_prefs.IncidentClientNotif);
                AddParameter(cmd,"IncidentCustNotif",operations_prefs.IncidentCustNotif);
                AddParameter(cmd,"IncidentSuperNotif",operations_prefs.IncidentSuperNotif);
                AddParameter(cmd,"IncidentNotificationEmails",operations_prefs.IncidentNotificationEmails);
                AddParameter(cmd,"IncidentForm",operations_prefs.IncidentForm);
                AddParameter(cmd,"DisplayInspections",operations_prefs.DisplayInspections);
                AddParameter(cmd,"DisplayCertifications",operations_prefs.DisplayCertifications);
                AddParameter(cmd,"DisplayLicenses",operations_prefs.DisplayLicenses);
                AddParameter(cmd,"DisplaySOPs",operations_prefs.DisplaySOPs);
                AddParameter(cmd,"EQPCheckServiceRequirements",operations_prefs.EQPCheckServiceRequirements);
                AddParameter(cmd,"DisplayATM",operations_prefs.DisplayATM);
                AddParameter(cmd,"DisplaySafety",operations_prefs.DisplaySafety);
                AddParameter(cmd,"DisplayProjects",operations_prefs.DisplayProjects);
                AddParameter(cmd,"DisplayServices",operations_prefs.DisplayServices);
                AddParameter(cmd,"UpdateUser",operations_prefs.UpdateUser);
                AddParameter(cmd,"Updated",operations_prefs.Updated);

				// The connection is opened only once the command and all of its parameters are
				// ready.
				conn.Open();

				//ExecuteNonQuery returns the number of rows affected
				result = cmd.ExecuteNonQuery();
			}

			//If result is more than zero, return true
			return ( result > 0 );
		}

		#endregion
		
		#region Delete

		
		/// <summary>
        /// Deletes a Operations_Prefs from the database.
        /// </summary>
        /// <returns>Returns true if the operation succeeded in deleting the object.</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Operations_Prefs operations_prefs)
        {
            // Holds the number of rows the DELETE removed.
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
				// Only the ID of the given entity is used; its other properties are ignored. An
				// entity with ID 7 gives DELETE FROM Operations_Prefs WHERE ID=@ID with @ID bound
				// to 7.
				string query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(conn, query);
				// A null entity throws NullReferenceException here, after the connection object is
				// created but before it is opened.
				AddParameter(cmd,"ID", operations_prefs.ID);
				// Opened right before execution, and closed by the using block whatever the
				// outcome.
				conn.Open();

				//ExecuteNonQuery returns the number of rows affected
				result = cmd.ExecuteNonQuery();
            }

			//If result is more than zero, return true
			return ( result > 0 );
        }
		
		/// <summary>
        /// Deletes all Operations_Prefs from the database.
        /// </summary>
        /// <returns>Returns true if the operation succeeded in deleting all objects.</returns>
		public static bool DeleteAll()
        {
			// Row count from the DELETE. An already empty table deletes 0 rows, so the method
			// returns false even though nothing failed.
			int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
				// There is no WHERE clause, so one statement removes every row in the table and
				// takes no parameters.
				string query = "DELETE FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(conn, query);
				// Opened only for the single DELETE statement that follows.
				conn.Open();

				//ExecuteNonQuery returns the number of rows affected
				result = cmd.ExecuteNonQuery();
            }
			
			//If result is more than zero, return true
			return ( result > 0 );
        }
		
		#endregion

		#endregion
		#region Private Methods

		/// <summary>
        /// Creates a Operations_Prefs object from an IDataReader's current record
        /// </summary>
        /// <param name="reader">An IDataReader containing the data of the object.</param>
        /// <returns>Returns an Operations_Prefs object filled with the data taken from the input.</returns>
        private static NorlaVio.BusinessEntities.Operations_Prefs ToObject(IDataReader reader)
        {
            // A new entity is built for each row. Properties whose column is NULL are not assigned
            // and keep whatever value the entity is constructed with.
            NorlaVio.BusinessEntities.Operations_Prefs operations_prefs = new NorlaVio.BusinessEntities.Operations_Prefs();
            // ID is read without a DBNull check, so the column must be non-null; a NULL would fail
            // to parse and throw. Converting through ToString and int.Parse also requires the
            // value to fit in an Int32.
            operations_prefs.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column follows the same pattern: compare with DBNull.Value, then turn
            // the boxed value into text and parse it into the property's type. Because it goes
            // through text, the parse must accept whatever ToString produced for the database
            // type.
            if (reader[_Organisation] != DBNull.Value)
				operations_prefs.Organisation = int.Parse(reader[_Organisation].ToString());
            if (reader[_TradingAs] != DBNull.Value)
				operations_prefs.TradingAs = reader[_TradingAs].ToString();
            if (reader[_LastTimesheetNum] != DBNull.Value)
				operations_prefs.LastTimesheetNum = reader[_LastTimesheetNum].ToString();
            // DateTime.Parse reads text that DateTime.ToString produced under the current culture,
            // so both steps use the same culture settings. The default ToString format has no
            // fractional seconds, so any sub-second part of the stored date is dropped.
            if (reader[_LastTimesheetDate] != DBNull.Value)
				operations_prefs.LastTimesheetDate = DateTime.Parse(reader[_LastTimesheetDate].ToString());
            if (reader[_TimesheetPrefix] != DBNull.Value)
				operations_prefs.TimesheetPrefix = reader[_TimesheetPrefix].ToString();
            // bool.Parse accepts only True or False, ignoring case and surrounding whitespace. A
            // value returned as a .NET bool gives exactly that text, but one returned as a number,
            // such as 1, gives 1 and throws FormatException.
            if (reader[_AutoTimesheetNum] != DBNull.Value)
				operations_prefs.AutoTimesheetNum = bool.Parse(reader[_AutoTimesheetNum].ToString());
            if (reader[_AutoTimesheetEmail] != DBNull.Value)
				operations_prefs.AutoTimesheetEmail = bool.Parse(reader[_AutoTimesheetEmail].ToString());
            if (reader[_TimesheetEveryChange] != DBNull.Value)
				operations_prefs.TimesheetEveryChange = bool.Parse(reader[_TimesheetEveryChange].ToString());
            if (reader[_TimesheetClientNotif] != DBNull.Value)
				operations_prefs.TimesheetClientNotif = bool.Parse(reader[_TimesheetClientNotif].ToString());
            if (reader[_TimesheetCustNotif] != DBNull.Value)
				operations_prefs.TimesheetCustNotif = bool.Parse(reader[_TimesheetCustNotif].ToString());
            if (reader[_TimesheetSuperNotif] != DBNull.Value)
				operations_prefs.TimesheetSuperNotif = bool.Parse(reader[_TimesheetSuperNotif].ToString());
            if (reader[_TimesheetNotificationEmails] != DBNull.Value)
				operations_prefs.TimesheetNotificationEmails = reader[_TimesheetNotificationEmails].ToString();
            if (reader[_CertAlertsAddress] != DBNull.Value)
				operations_prefs.CertAlertsAddress = reader[_CertAlertsAddress].ToString();
            // Form values are parsed as int, so they must lie between -2,147,483,648 and
            // 2,147,483,647, or int.Parse throws OverflowException.
            if (reader[_TimesheetForm] != DBNull.Value)
				operations_prefs.TimesheetForm = int.Parse(reader[_TimesheetForm].ToString());
            // decimal.Parse reads back the culture-formatted text of the value. In a culture that
            // uses a period, a stored 7.5 becomes the text 7.5 and parses back to 7.5m.
            if (reader[_ShiftHours] != DBNull.Value)
				operations_prefs.ShiftHours = decimal.Parse(reader[_ShiftHours].ToString());
            if (reader[_ShiftMaxHours] != DBNull.Value)
				operations_prefs.ShiftMaxHours = decimal.Parse(reader[_ShiftMaxHours].ToString());
            if (reader[_OrdinaryHours] != DBNull.Value)
				operations_prefs.OrdinaryHours = decimal.Parse(reader[_OrdinaryHours].ToString());
            if (reader[_OverTime1] != DBNull.Value)
				operations_prefs.OverTime1 = decimal.Parse(reader[_OverTime1].ToString());
            if (reader[_OverTime2] != DBNull.Value)
				operations_prefs.OverTime2 = decimal.Parse(reader[_OverTime2].ToString());
            // Parsed as an int, unlike the decimal hour columns read just before it.
            if (reader[_OverTimePaid] != DBNull.Value)
				operations_prefs.OverTimePaid = int.Parse(reader[_OverTimePaid].ToString());
            if (reader[_LastPrestartNum] != DBNull.Value)
				operations_prefs.LastPrestartNum = reader[_LastPrestartNum].ToString();
            // Converted the same way as LastTimesheetDate, so it loses any fractional seconds as
            // well.
            if (reader[_LastPrestartDate] != DBNull.Value)
				operations_prefs.LastPrestartDate = DateTime.Parse(reader[_LastPrestartDate].ToString());
            if (reader[_PrestartPrefix] != DBNull.Value)
				operations_prefs.PrestartPrefix = reader[_PrestartPrefix].ToString();
            // The Prestart flags use the same bool.Parse conversion as their Timesheet
            // counterparts.
            if (reader[_AutoPrestartNum] != DBNull.Value)
				operations_prefs.AutoPrestartNum = bool.Parse(reader[_AutoPrestartNum].ToString());
            if (reader[_AutoPrestartEmail] != DBNull.Value)
				operations_prefs.AutoPrestartEmail = bool.Parse(reader[_AutoPrestartEmail].ToString());
            if (reader[_PrestartEveryChange] != DBNull.Value)
				operations_prefs.PrestartEveryChange = bool.Parse(reader[_PrestartEveryChange].ToString());
            if (reader[_PrestartClientNotif] != DBNull.Value)
				operations_prefs.PrestartClientNotif = bool.Parse(reader[_PrestartClientNotif].ToString());
            if (reader[_PrestartCustNotif] != DBNull.Value)
				operations_prefs.PrestartCustNotif = bool.Parse(reader[_PrestartCustNotif].ToString());
            if (reader[_PrestartSuperNotif] != DBNull.Value)
				operations_prefs.PrestartSuperNotif = bool.Parse(reader[_PrestartSuperNotif].ToString());
            if (reader[_PrestartNotificationEmails] != DBNull.Value)
				operations_prefs.PrestartNotificationEmails = reader[_PrestartNotificationEmails].ToString();
            // Parsed as an int, with the same range limit as TimesheetForm.
            if (reader[_PrestartForm] != DBNull.Value)
				operations_prefs.PrestartForm = int.Parse(reader[_PrestartForm].ToString());
            if (reader[_LastIncidentNum] != DBNull.Value)
				operations_prefs.LastIncidentNum = reader[_LastIncidentNum].ToString();
            // Converted with the same culture round trip as the other date columns.
            if (reader[_LastIncidentDate] != DBNull.Value)
				operations_prefs.LastIncidentDate = DateTime.Parse(reader[_LastIncidentDate].ToString());
            if (reader[_IncidentPrefix] != DBNull.Value)
				operations_prefs.IncidentPrefix = reader[_IncidentPrefix].ToString();
            // The Incident flags follow the same bool.Parse conversion as the other flag groups.
            if (reader[_AutoIncidentNum] != DBNull.Value)
				operations_prefs.AutoIncidentNum = bool.Parse(reader[_AutoIncidentNum].ToString());
            if (reader[_AutoIncidentEmail] != DBNull.Value)
				operations_prefs.AutoIncidentEmail = bool.Parse(reader[_AutoIncidentEmail].ToString());
            if (reader[_IncidentEveryChange] != DBNull.Value)
				operations_prefs.IncidentEveryChange = bool.Parse(reader[_IncidentEveryChange].ToString());
            if (reader[_IncidentClientNotif] != DBNull.Value)
				operations_prefs.IncidentClientNotif = bool.Parse(reader[_IncidentClientNotif].ToString());
            if (reader[_IncidentCustNotif] != DBNull.Value)
				operations_prefs.IncidentCustNotif = bool.Parse(reader[_IncidentCustNotif].ToString());
            if (reader[_IncidentSuperNotif] != DBNull.Value)
				operations_prefs.IncidentSuperNotif = bool.Parse(reader[_IncidentSuperNotif].ToString());
            if (reader[_IncidentNotificationEmails] != DBNull.Value)
				operations_prefs.IncidentNotificationEmails = reader[_IncidentNotificationEmails].ToString();
            // Parsed as an int, with the same range limit as the other form columns.
            if (reader[_IncidentForm] != DBNull.Value)
				operations_prefs.IncidentForm = int.Parse(reader[_IncidentForm].ToString());
            // The Display flags and EQPCheckServiceRequirements are read in a different order from
            // their field declarations. This has no effect, because each read is by column name.
            if (reader[_DisplayInspections] != DBNull.Value)
				operations_prefs.DisplayInspections = bool.Parse(reader[_DisplayInspections].ToString());
            if (reader[_DisplayCertifications] != DBNull.Value)
				operations_prefs.DisplayCertifications = bool.Parse(reader[_DisplayCertifications].ToString());
            if (reader[_DisplayLicenses] != DBNull.Value)
				operations_prefs.DisplayLicenses = bool.Parse(reader[_DisplayLicenses].ToString());
            if (reader[_DisplaySOPs] != DBNull.Value)
                operations_prefs.DisplaySOPs = bool.Parse(reader[_DisplaySOPs].ToString());
            if (reader[_EQPCheckServiceRequirements] != DBNull.Value)
                operations_prefs.EQPCheckServiceRequirements = bool.Parse(reader[_EQPCheckServiceRequirements].ToString());
            if (reader[_DisplayATM] != DBNull.Value)
                operations_prefs.DisplayATM = bool.Parse(reader[_DisplayATM].ToString());
            if (reader[_DisplaySafety] != DBNull.Value)
                operations_prefs.DisplaySafety = bool.Parse(reader[_DisplaySafety].ToString());
            if (reader[_DisplayProjects] != DBNull.Value)
                operations_prefs.DisplayProjects = bool.Parse(reader[_DisplayProjects].ToString());
            if (reader[_DisplayServices] != DBNull.Value)
                operations_prefs.DisplayServices = bool.Parse(reader[_DisplayServices].ToString());
            // UpdateUser is parsed as an int, and Updated, just below, goes through the same
            // DateTime round trip as the other dates.
            if (reader[_UpdateUser] != DBNull.Value)
				operations_prefs.UpdateUser = int.Parse(reader[_UpdateUser].ToString());
            if (reader[_Updated] != DBNull.Value)
				operations_prefs.Updated = DateTime.Parse(reader[_Updated].ToString());
			// The returned entity has no dependent objects attached; every Select method passes it
			// through LoadObject or LoadObjects next.
			return operations_prefs;
		}

        /// <summary>
        /// Loads all dependent objects for a Operations_Prefs object (Deep Load).
        /// </summary>
        /// <returns>The Operations_Prefs object with its dependent objects.</returns>
        private static NorlaVio.BusinessEntities.Operations_Prefs LoadObject(NorlaVio.BusinessEntities.Operations_Prefs operations_prefs)
        {
			// Hands back the same instance it was given without changing it, so a caller receives
			// exactly what ToObject built.
			return operations_prefs;
		}

        /// <summary>
        /// Loads all dependent objects for a List<Operations_Prefs> object (Deep Load).
        /// </summary>
        /// <returns>A new list of Operations_Prefs objects with their dependent objects.</returns>
        private static List<NorlaVio.BusinessEntities.Operations_Prefs> LoadObjects(List<NorlaVio.BusinessEntities.Operations_Prefs> operations_prefss)
        {
			// A new list is built rather than editing the input. It holds the same entity
			// references in the same order, and an empty input gives an empty list.
			List<NorlaVio.BusinessEntities.Operations_Prefs> result = new List<NorlaVio.BusinessEntities.Operations_Prefs>();
			
            // A null list would throw when the loop starts. Each Select method here passes a list
            // it has just built, so that does not arise from these callers.
            foreach (NorlaVio.BusinessEntities.Operations_Prefs operations_prefs in operations_prefss)
            {
                // Each element goes through LoadObject, so anything LoadObject does to one entity
                // also applies to list results.
                result.Add(LoadObject(operations_prefs));
            }

			// The caller's list stays untouched, so the Select methods replace their own variable
			// with this one.
			return result;
		}

		#endregion
    }
}
