/*
 * Reads and writes rows of the Employees table as Employee objects through the ADO.NET interfaces,
 * using connections and commands obtained from DataConnection. Every public method opens its own
 * connection inside a using block, builds SQL text from the static column-name fields, binds
 * values with AddParameter, and executes. The only state shared between calls is those read-only
 * name strings. Read methods turn each row into an Employee with ToObject and then pass the result
 * through LoadObject or LoadObjects, which hand back the same objects. Insert, Update, Delete and
 * DeleteAll report success as a positive affected-row count, and Insert also writes the
 * database-generated ID back onto the employee it was given.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Maps the Employees table to Employee objects through static methods only. AddParameter,
	/// CheckOperator, imageToByteArray and byteArrayToImage are called unqualified and are not
	/// declared here, so they resolve through the DataAccessObject base chain.
	/// </summary>
	public class Employees : DataAccessObject
	{
		/// <summary>
		/// Table name placed into every query this class builds, so changing it retargets all reads
		/// and writes at once.
		/// </summary>
		private static string _tableName = "Employees";
		/// <summary>
		/// Key column. It appears in the WHERE clause of SelectById, Update and Delete, but never
		/// in Insert's column list, because Insert reads the generated value back through
		/// SCOPE_IDENTITY.
		/// </summary>
		private static string _ID = "ID";
		private static string _OldEIN = "OldEIN";
		private static string _EmpCode = "EmpCode";
		private static string _RoleID = "RoleID";
        private static string _Surname = "Surname";
        private static string _FirstNames = "FirstNames";
        private static string _AKA = "AKA";
        private static string _Sex = "Sex";
        private static string _DoB = "DoB";
        private static string _StartDate = "StartDate";
        private static string _EndDate = "EndDate";
        private static string _Active = "Active";
        /// <summary>
        /// ToObject trims this column's text when reading it back, so surrounding spaces stored in
        /// the column do not reach the Employee.
        /// </summary>
        private static string _Password = "Password";
        private static string _SecurityLevel = "SecurityLevel";
        /// <summary>
        /// Stored as a number. ToObject parses it as a long and casts it to Constants.Permissions.
        /// </summary>
        private static string _Permissions = "Permissions";
		private static string _ChargeRate = "ChargeRate";
		private static string _CostRate = "CostRate";
        private static string _Crew = "Crew";
        private static string _Department = "Department";
        private static string _Supervisor = "Supervisor";
		private static string _Email = "Email";
        private static string _Mobile = "Mobile";
        private static string _Home = "Home";
        private static string _Skype = "Skype";
        private static string _Twitter = "Twitter";
        private static string _Facebook = "Facebook";
        private static string _LinkedIn = "LinkedIn";
        private static string _Address = "Address";
        private static string _Suburb = "Suburb";
        private static string _PostCode = "PostCode";
        private static string _TerminationReason = "TerminationReason";
        private static string _PostalAddress = "PostalAddress";
        private static string _PostalSuburb = "PostalSuburb";
        private static string _PostalPostCode = "PostalPostCode";
        private static string _NextOfKin = "NextOfKin";
        private static string _KinRelationship = "KinRelationship";
        private static string _KinHome = "KinHome";
        private static string _KinMobile = "KinMobile";
        private static string _KinWork = "KinWork";
        private static string _KinAddress = "KinAddress";
        private static string _Doctor = "Doctor";
        private static string _Dentist = "Dentist";
        private static string _HealthInsurance = "HealthInsurance";
        private static string _Allergies = "Allergies";
        private static string _Medications = "Medications";
        private static string _ChargeRate1 = "ChargeRate1";
        private static string _ChargeRate2 = "ChargeRate2";
        private static string _ChargeRate3 = "ChargeRate3";
        private static string _ChargeRate4 = "ChargeRate4";
        private static string _ChargeRate5 = "ChargeRate5";
        private static string _ChargeRate6 = "ChargeRate6";
        private static string _ChargeRate7 = "ChargeRate7";
        private static string _ChargeRate8 = "ChargeRate8";
        /// <summary>
        /// Binary column. It is written from imageToByteArray(employee.Photo) and read back through
        /// byteArrayToImage, or set to null when the column is NULL.
        /// </summary>
        private static string _Photo = "Photo";

		/// <summary>
		/// Holds no instance state, since every member is static, so an instance adds nothing over
		/// calling the static methods directly.
		/// </summary>
		public Employees()
		{
		}

        /// <summary>
        /// Returns every row of the table as a new list, which is empty rather than null when the
        /// table has no rows. The query has no ORDER BY, so the database decides the row order.
        /// </summary>
        public static List<Employee> SelectAll()
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, query);

                // The connection is opened only after the command text is built, and it closes
                // when the using block disposes it after the last row is read.
                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // Each row is converted while the reader is still positioned on it, because
                    // the reader cannot be used once the connection is disposed.
                    employees.Add(ToObject(reader));
                }
            }
            
            // Runs after the using block has closed the connection, so LoadObjects works only on
            // objects already in memory.
            return LoadObjects(employees);
        
        }

        /// <summary>
        /// Looks up one employee by key and returns it, or returns null when no row matches.
        /// </summary>
        public static Employee SelectById(int id)
        {
            Employee employee = new Employee();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", Employees._tableName, Employees._ID);

                IDbCommand command = DataConnection.Command(connection, query);

                // The id is bound as the @ID parameter rather than written into the SQL text.
                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                // When more than one row comes back, each pass overwrites employee, so the last
                // row read is the one returned.
                while (reader.Read())
                {
                    employee = ToObject(reader);
                }
            }

            // When no row matched, employee is still the freshly constructed object, so null is
            // returned as long as a new Employee has an ID not above zero. A stored row whose ID
            // is zero or negative also yields null.
            if (employee.ID > 0)
                return LoadObject(employee);
            else
                return null;
        }

                /// <summary>
                /// Same lookup and null rule as SelectById, but matching the EmpCode column against
                /// the given code string.
                /// </summary>
                public static Employee SelectByCode(string code)
        {
            Employee employee = new Employee();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // With the field values this formats to SELECT * FROM Employees WHERE
                // EmpCode=@EmpCode, and the code is bound as a parameter.
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@EmpCode", Employees._tableName, Employees._EmpCode);

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "EmpCode", code);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employee = ToObject(reader);
                }
            }

            if (employee.ID > 0)
                return LoadObject(employee);
            else
                return null;
        }

        /// <summary>
        /// Returns all rows whose chosen column equals value, as a new list that is empty when
        /// nothing matches.
        /// </summary>
        public static List<Employee> SelectBy(Constants.EmployeeFields fieldName, object value)
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name is the enum member's name, so each Constants.EmployeeFields
                // member must be spelled exactly like its column. For example, Crew with value 3
                // yields SELECT * FROM Employees WHERE Crew = @value, with 3 bound to @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employees.Add(ToObject(reader));
                }
            }

            return LoadObjects(employees);
        }

        /// <summary>
        /// Like the equality overload, but the comparison text comes from
        /// CheckOperator(operatorType) instead of a fixed equals sign.
        /// </summary>
        public static List<Employee> SelectBy(Constants.EmployeeFields fieldName, string operatorType, object value)
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // CheckOperator's result is placed between the column name and @value. If it
                // returns ">=" for ">=", then Department, ">=", 2 gives SELECT * FROM Employees
                // WHERE Department >= @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employees.Add(ToObject(reader));
                }
            }

            return LoadObjects(employees);
        }

        /// <summary>
        /// Filters on two conditions joined by AND, so a row is returned only when both hold. Each
        /// operator goes through CheckOperator separately.
        /// </summary>
        public static List<Employee> SelectBy(Constants.EmployeeFields fieldName, string operatorType, object value, 
                                                 Constants.EmployeeFields fieldName2, string operatorType2, object value2)
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Example: Department, "=", 2 and Active, "=", true give WHERE Department = @value
                // AND Active = @value2, assuming CheckOperator returns "=" unchanged.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value AND "
                               + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, query);
                // Two distinct parameter names keep the two values apart even when both conditions
                // use the same column.
                AddParameter(command, "@value", value);
                AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employees.Add(ToObject(reader));
                }
            }

            return LoadObjects(employees);
        }

        /// <summary>
        /// Equality filter whose results are ordered by a second column named by the sortField enum
        /// member.
        /// </summary>
        public static List<Employee> SelectBy(Constants.EmployeeFields fieldName, object value, Constants.EmployeeFields sortField)
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ORDER BY has no direction here, so SQL sorts ascending. For example, sorting by
                // Surname orders the rows from A to Z.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employees.Add(ToObject(reader));
                }
            }

            return LoadObjects(employees);
        }

        /// <summary>
        /// Combines the operator form of the filter with an ORDER BY on sortField. Only the single
        /// value is parameterised.
        /// </summary>
        public static List<Employee> SelectBy(Constants.EmployeeFields fieldName, string operatorType, object value, Constants.EmployeeFields sortField)
        {
            List<Employee> employees = new List<Employee>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    employees.Add(ToObject(reader));
                }
            }

            return LoadObjects(employees);
        }

        /// <summary>
        /// Inserts a new row built from the employee's properties, sets employee.ID to the key the
        /// database generated, and returns true when a row was inserted.
        /// </summary>
        public static bool Insert(ref Employee employee)
        {
            int returnValue = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list are matched by position, so both must stay
                // in the same order. The trailing SET @ID = SCOPE_IDENTITY() runs in the same
                // batch and hands the new identity value back through the @ID output parameter.
                string query = "INSERT INTO " + _tableName + 
								" (" +
                                   _OldEIN + ", " +
								   _EmpCode + ", " + 
								   _RoleID + ", " + 
                                   _Surname + ", " +
                                   _FirstNames + ", " +
                                   _AKA + ", " +
                                   _Sex + ", " +
                                   _DoB + ", " +
                                   _StartDate + ", " +
                                   _EndDate + ", " +
                                   _Active + ", " +
                                   _Password + ", " +
                                   _SecurityLevel + ", " +
                                   _Permissions + ", " +
								   _CostRate + ", " + 
                                   _Crew + ", " +
                                   _Department + ", " +
                                   _Supervisor + ", " +
								   _Email + ", " + 
                                   _Mobile + ", " +
                                   _Home + ", " +
                                   _Skype + ", " +
                                   _Twitter + ", " +
                                   _Facebook + ", " +
                                   _LinkedIn + ", " +
                                   _Address + ", " +
                                   _Suburb + ", " +
                                   _PostCode + ", " +
                                   _TerminationReason + ", " + 
                                   _PostalAddress + ", " +
                                   _PostalSuburb + ", " +
                                   _PostalPostCode + ", " +
                                   _NextOfKin + ", " +
                                   _KinRelationship + ", " +
                                   _KinHome + ", " +
                                   _KinMobile + ", " +
                                   _KinWork + ", " +
                                   _KinAddress + ", " +
                                   _Doctor + ", " +
                                   _Dentist + ", " +
                                   _HealthInsurance + ", " +
                                   _Allergies + ", " +
                                   _Medications + ", " +
                                   _ChargeRate1 + ", " +
                                   _ChargeRate2 + ", " +
                                   _ChargeRate3 + ", " +
                                   _ChargeRate4 + ", " +
                                   _ChargeRate5 + ", " +
                                   _ChargeRate6 + ", " +
                                   _ChargeRate7 + ", " +
                                   _ChargeRate8 + ", " +
                                   _Photo + 
								") VALUES (" +
								   "@OldEIN, " +
								   "@EmpCode, " + 
								   "@RoleID, " +
                                   "@Surname, " +
                                   "@FirstNames, " +
                                   "@AKA, " +
                                   "@Sex, " +
                                   "@DoB, " +
                                   "@StartDate, " +
                                   "@EndDate, " +
                                   "@Active, " +
                                   "@Password, " +
                                   "@SecurityLevel, " +
                                   "@Permissions, " +
                                   "@CostRate, " +
                                   "@Crew, " +
                                   "@Department, " +
                                   "@Supervisor, " +
								   "@Email, " +
                                   "@Mobile, " +
                                   "@Home, " +
                                   "@Skype, " +
                                   "@Twitter, " +
                                   "@Facebook, " +
                                   "@LinkedIn, " +
                                   "@Address, " +
                                   "@Suburb, " +
                                   "@PostCode, " +
                                   "@TerminationReason, " +
                                   "@PostalAddress, " +
                                   "@PostalSuburb, " +
                                   "@PostalPostCode, " +
                                   "@NextOfKin, " +
                                   "@KinRelationship, " +
                                   "@KinHome, " +
                                   "@KinMobile, " +
                                   "@KinWork, " +
                                   "@KinAddress, " +
                                   "@Doctor, " +
                                   "@Dentist, " +
                                   "@HealthInsurance, " +
                                   "@Allergies, " +
                                   "@Medications, " +
                                   "@ChargeRate1, " +
                                   "@ChargeRate2, " +
                                   "@ChargeRate3, " +
                                   "@ChargeRate4, " +
                                   "@ChargeRate5, " +
                                   "@ChargeRate6, " +
                                   "@ChargeRate7, " +
                                   "@ChargeRate8, " +
                                   "@Photo" +
								") SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);
                // Each name here must match a placeholder in the query text. A placeholder with no
                // bound parameter makes the statement fail when it executes.
                AddParameter(command, "OldEIN", employee.OldEIN);
				AddParameter(command, "EmpCode", employee.EmpCode);
				AddParameter(command, "RoleID", employee.RoleID);
				AddParameter(command, "Surname", employee.Surname);
                AddParameter(command, "FirstNames", employee.FirstNames);
                AddParameter(command, "AKA", employee.AKA);
                AddParameter(command, "Sex", employee.Sex);
                AddParameter(command, "DoB", employee.DoB);
                AddParameter(command, "StartDate", employee.StartDate);
                AddParameter(command, "EndDate", employee.EndDate);
                AddParameter(command, "Active", employee.Active);
                AddParameter(command, "Password", employee.Password);
                AddParameter(command, "SecurityLevel", employee.SecurityLevel);
                AddParameter(command, "Permissions", employee.Permissions);
                AddParameter(command, "CostRate", employee.CostRate);
                AddParameter(command, "Crew", employee.Crew);
                AddParameter(command, "Department", employee.Department);
                AddParameter(command, "Supervisor", employee.Supervisor);
				AddParameter(command, "Email", employee.Email);
                AddParameter(command, "Mobile", employee.Mobile);
                AddParameter(command, "Home", employee.Home);
                AddParameter(command, "Skype", employee.Skype);
                AddParameter(command, "Twitter", employee.Twitter);
                AddParameter(command, "Facebook", employee.Facebook);
                AddParameter(command, "LinkedIn", employee.LinkedIn);
                AddParameter(command, "Address", employee.Address);
                AddParameter(command, "Suburb", employee.Suburb);
                AddParameter(command, "PostCode", employee.PostCode);
                AddParameter(command, "TerminationReason", employee.TerminationReason);
                AddParameter(command, "PostalAddress", employee.PostalAddress);
                AddParameter(command, "PostalSuburb", employee.PostalSuburb);
                AddParameter(command, "PostalPostCode", employee.PostalPostCode);
                AddParameter(command, "NextOfKin", employee.NextOfKin);
                AddParameter(command, "KinRelationship", employee.KinRelationship);
                AddParameter(command, "KinHome", employee.KinHome);
                AddParameter(command, "KinMobile", employee.KinMobile);
                AddParameter(command, "KinWork", employee.KinWork);
                AddParameter(command, "KinAddress", employee.KinAddress);
                AddParameter(command, "Doctor", employee.Doctor);
                AddParameter(command, "Dentist", employee.Dentist);
                AddParameter(command, "HealthInsurance", employee.HealthInsurance);
                AddParameter(command, "Allergies", employee.Allergies);
                AddParameter(command, "Medications", employee.Medications);
                AddParameter(command, "ChargeRate1", employee.ChargeRate1);
                AddParameter(command, "ChargeRate2", employee.ChargeRate2);
                AddParameter(command, "ChargeRate3", employee.ChargeRate3);
                AddParameter(command, "ChargeRate4", employee.ChargeRate4);
                AddParameter(command, "ChargeRate5", employee.ChargeRate5);
                AddParameter(command, "ChargeRate6", employee.ChargeRate6);
                AddParameter(command, "ChargeRate7", employee.ChargeRate7);
                AddParameter(command, "ChargeRate8", employee.ChargeRate8);
                // The photo is converted to bytes first and bound with an explicit DbType.Binary.
                AddParameter(command, "Photo", imageToByteArray(employee.Photo), DbType.Binary);

                // Declares @ID as an Int32 output parameter with no input value, so the batch can
                // fill it with SCOPE_IDENTITY().
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Keeps a reference to the output parameter so its Value can be read after
                // execution.
                IDataParameter param = (IDataParameter)command.Parameters["ID"];

                connection.Open();

                // ExecuteNonQuery reports the rows the INSERT affected, which is 1 for a single
                // successful insert.
                returnValue = command.ExecuteNonQuery();
                // Read only after execution, when the output parameter has been filled. The
                // unboxing cast requires the value to be a boxed int, so a DBNull here would
                // throw.
                employee.ID = (int)param.Value;
            }

            // One inserted row gives 1, so the method returns true.
            return returnValue > 0;
        }

        /// <summary>
        /// Overwrites every listed column of the row whose ID equals employee.ID with the object's
        /// current values, including Photo. It returns false when no row has that ID.
        /// </summary>
        public static bool Update(Employee employee)
        {
            int returnValue = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The SET list assigns all columns, so any property left at its default on the
                // object replaces the stored value.
                string query = "UPDATE " + _tableName + 
							" SET " + 
                                _OldEIN + "=@OldEIN, " + 
								_EmpCode + "=@EmpCode, " + 
								_RoleID + "=@RoleID, " +
                                _Surname + "=@Surname, " +
                                _FirstNames + "=@FirstNames, " +
                                _AKA + "=@AKA, " +
                                _Sex + "=@Sex, " +
                                _DoB + "=@DoB, " +
                                _StartDate + "=@StartDate, " +
                                _EndDate + "=@EndDate, " +
                                _Active + "=@Active, " +
                                _Password + "=@Password, " +
                                _SecurityLevel + "=@SecurityLevel, " +
                                _Permissions + "=@Permissions, " +
                                _CostRate + "=@CostRate, " +
                                _Crew + "=@Crew, " +
                                _Department + "=@Department, " +
                                _Supervisor + "=@Supervisor, " +
								_Email + "=@Email, " +
                                _Mobile + "=@Mobile, " +
                                _Home + "=@Home, " +
                                _Skype + "=@Skype, " +
                                _Twitter + "=@Twitter, " +
                                _Facebook + "=@Facebook, " +
                                _LinkedIn + "=@LinkedIn, " +
                                _Address + "=@Address, " +
                                _Suburb + "=@Suburb, " +
                                _PostCode + "=@PostCode, " +
                                _TerminationReason + "=@TerminationReason, " +
                                _PostalAddress + "=@PostalAddress, " +
                                _PostalSuburb + "=@PostalSuburb, " +
                                _PostalPostCode + "=@PostalPostCode, " +
                                _NextOfKin + "=@NextOfKin, " +
                                _KinRelationship + "=@KinRelationship, " +
                                _KinHome + "=@KinHome, " +
                                _KinMobile + "=@KinMobile, " +
                                _KinWork + "=@KinWork, " +
                                _KinAddress + "=@KinAddress, " +
                                _Doctor + "=@Doctor, " +
                                _Dentist + "=@Dentist, " +
                                _HealthInsurance + "=@HealthInsurance, " +
                                _Allergies + "=@Allergies, " +
                                _Medications + "=@Medications, " +
                                _ChargeRate1 + "=@ChargeRate1, " +
                                _ChargeRate2 + "=@ChargeRate2, " +
                                _ChargeRate3 + "=@ChargeRate3, " +
                                _ChargeRate4 + "=@ChargeRate4, " +
                                _ChargeRate5 + "=@ChargeRate5, " +
                                _ChargeRate6 + "=@ChargeRate6, " +
                                _ChargeRate7 + "=@ChargeRate7, " +
                                _ChargeRate8 + "=@ChargeRate8, " +
                                _Photo + "=@Photo" + 
							" WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, query);
                // ID binds the WHERE clause, while the remaining parameters feed the SET list.
                AddParameter(command, "ID", employee.ID);
                AddParameter(command, "OldEIN", employee.OldEIN);
				AddParameter(command, "EmpCode", employee.EmpCode);
				AddParameter(command, "RoleID", employee.RoleID);
				AddParameter(command, "Surname", employee.Surname);
                AddParameter(command, "FirstNames", employee.FirstNames);
                AddParameter(command, "AKA", employee.AKA);
                AddParameter(command, "Sex", employee.Sex);
                AddParameter(command, "DoB", employee.DoB);
                AddParameter(command, "StartDate", employee.StartDate);
                AddParameter(command, "EndDate", employee.EndDate);
                AddParameter(command, "Active", employee.Active);
                AddParameter(command, "Password", employee.Password);
                AddParameter(command, "SecurityLevel", employee.SecurityLevel);
                AddParameter(command, "Permissions", employee.Permissions);
                AddParameter(command, "CostRate", employee.CostRate);
                AddParameter(command, "Crew", employee.Crew);
                AddParameter(command, "Department", employee.Department);
                AddParameter(command, "Supervisor", employee.Supervisor);
				AddParameter(command, "Email", employee.Email);
                AddParameter(command, "Mobile", employee.Mobile);
                AddParameter(command, "Home", employee.Home);
                AddParameter(command, "Skype", employee.Skype);
                AddParameter(command, "Twitter", employee.Twitter);
                AddParameter(command, "Facebook", employee.Facebook);
                AddParameter(command, "LinkedIn", employee.LinkedIn);
                AddParameter(command, "Address", employee.Address);
                AddParameter(command, "Suburb", employee.Suburb);
                AddParameter(command, "PostCode", employee.PostCode);
                AddParameter(command, "TerminationReason", employee.TerminationReason);
                AddParameter(command, "PostalAddress", employee.PostalAddress);
                AddParameter(command, "PostalSuburb", employee.PostalSuburb);
                AddParameter(command, "PostalPostCode", employee.PostalPostCode);
                AddParameter(command, "NextOfKin", employee.NextOfKin);
                AddParameter(command, "KinRelationship", employee.KinRelationship);
                AddParameter(command, "KinHome", employee.KinHome);
                AddParameter(command, "KinMobile", employee.KinMobile);
                AddParameter(command, "KinWork", employee.KinWork);
                AddParameter(command, "KinAddress", employee.KinAddress);
                AddParameter(command, "Doctor", employee.Doctor);
                AddParameter(command, "Dentist", employee.Dentist);
                AddParameter(command, "HealthInsurance", employee.HealthInsurance);
                AddParameter(command, "Allergies", employee.Allergies);
                AddParameter(command, "Medications", employee.Medications);
                AddParameter(command, "ChargeRate1", employee.ChargeRate1);
                AddParameter(command, "ChargeRate2", employee.ChargeRate2);
                AddParameter(command, "ChargeRate3", employee.ChargeRate3);
                AddParameter(command, "ChargeRate4", employee.ChargeRate4);
                AddParameter(command, "ChargeRate5", employee.ChargeRate5);
                AddParameter(command, "ChargeRate6", employee.ChargeRate6);
                AddParameter(command, "ChargeRate7", employee.ChargeRate7);
                AddParameter(command, "ChargeRate8", employee.ChargeRate8);
                AddParameter(command, "Photo", imageToByteArray(employee.Photo), DbType.Binary);

                connection.Open();

                // The affected-row count is 0 when the ID matches no row, which makes the result
                // false.
                returnValue = command.ExecuteNonQuery();
            }

            // True when at least one row was updated.
            return returnValue > 0;
        }

        /// <summary>
        /// Deletes by employee.ID only, ignoring every other property of the object.
        /// </summary>
        public static bool Delete(Employee employee)
        {
            int returnValue = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, query);

                // Only the key is bound, so an employee whose ID matches no row deletes nothing.
                AddParameter(command, "ID", employee.ID);

                connection.Open();

                returnValue = command.ExecuteNonQuery();
            }

            // False when no row had that ID.
            return returnValue > 0;
        }

        /// <summary>
        /// Removes every row of the table in one statement, with no filter.
        /// </summary>
        public static bool DeleteAll()
        {
            int returnValue = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
				string query = string.Format("DELETE FROM {0}", _tableName);

                IDbCommand command = DataConnection.Command(connection, query);

                connection.Open();

                returnValue = command.ExecuteNonQuery();
            }

            // Returns false when the table was already empty, because no rows were affected.
            return returnValue > 0;
        }

        /// <summary>
        /// Builds an Employee from the reader's current row. Each column is read by name, converted
        /// through its text form, and assigned only when it is not DBNull, so NULL columns leave
        /// the property at whatever a new Employee holds.
        /// </summary>
        private static Employee ToObject(IDataReader reader)
        {
            Employee employee = new Employee();

            // ID is read without a DBNull check, so every row must carry a key, or int.Parse
            // fails.
            employee.ID = int.Parse(reader[Employees._ID].ToString());
            // Each guarded line follows the same pattern: skip on DBNull, otherwise call ToString
            // and parse to the property's type.
            if (reader[Employees._OldEIN] != DBNull.Value) employee.OldEIN = int.Parse(reader[Employees._OldEIN].ToString());
			if (reader[Employees._EmpCode] != DBNull.Value) employee.EmpCode = reader[Employees._EmpCode].ToString();
            if (reader[Employees._RoleID] != DBNull.Value) employee.RoleID = int.Parse(reader[Employees._RoleID].ToString());
            if (reader[Employees._Surname] != DBNull.Value) employee.Surname = reader[Employees._Surname].ToString();
            if (reader[Employees._FirstNames] != DBNull.Value) employee.FirstNames = reader[Employees._FirstNames].ToString();
            if (reader[Employees._AKA] != DBNull.Value) employee.AKA = reader[Employees._AKA].ToString();
            if (reader[Employees._Sex] != DBNull.Value) employee.Sex = reader[Employees._Sex].ToString();
            // Dates go from value to text and back with DateTime.Parse, both steps using the
            // current culture.
            if (reader[Employees._DoB] != DBNull.Value) employee.DoB = DateTime.Parse(reader[Employees._DoB].ToString());
            if (reader[Employees._StartDate] != DBNull.Value) employee.StartDate = DateTime.Parse(reader[Employees._StartDate].ToString());
            if (reader[Employees._EndDate] != DBNull.Value) employee.EndDate = DateTime.Parse(reader[Employees._EndDate].ToString());
            // bool.Parse accepts only "True" or "False" in any letter case, which is what the
            // ToString of a boolean column value produces.
            if (reader[Employees._Active] != DBNull.Value) employee.Active = bool.Parse(reader[Employees._Active].ToString());
            // Trim strips padding. For example, a value read as "abc   " is stored on the object
            // as "abc".
            if (reader[Employees._Password] != DBNull.Value) employee.Password = reader[Employees._Password].ToString().Trim();
            if (reader[Employees._SecurityLevel] != DBNull.Value) employee.SecurityLevel = int.Parse(reader[Employees._SecurityLevel].ToString());
            // The stored number is cast straight to the enum, so a value with no named member is
            // still kept as that number.
            if (reader[Employees._Permissions] != DBNull.Value) employee.Permissions = (Constants.Permissions)long.Parse(reader[Employees._Permissions].ToString());
			// Decimal columns also round-trip through text. For example, 12.50 becomes "12.50" and
			// parses back to 12.50 under a culture whose decimal separator is a dot.
			if (reader[Employees._CostRate] != DBNull.Value) employee.CostRate = decimal.Parse(reader[Employees._CostRate].ToString());
            if (reader[Employees._Crew] != DBNull.Value) employee.Crew = int.Parse(reader[Employees._Crew].ToString());
            if (reader[Employees._Department] != DBNull.Value) employee.Department = int.Parse(reader[Employees._Department].ToString());
            if (reader[Employees._Supervisor] != DBNull.Value) employee.Supervisor = int.Parse(reader[Employees._Supervisor].ToString());
			if (reader[Employees._Email] != DBNull.Value) employee.Email = reader[Employees._Email].ToString();
            if (reader[Employees._Mobile] != DBNull.Value) employee.Mobile = reader[Employees._Mobile].ToString();
            if (reader[Employees._Home] != DBNull.Value) employee.Home = reader[Employees._Home].ToString();
            if (reader[Employees._Skype] != DBNull.Value) employee.Skype = reader[Employees._Skype].ToString();
            if (reader[Employees._Twitter] != DBNull.Value) employee.Twitter = reader[Employees._Twitter].ToString();
            if (reader[Employees._Facebook] != DBNull.Value) employee.Facebook = reader[Employees._Facebook].ToString();
            if (reader[Employees._LinkedIn] != DBNull.Value) employee.LinkedIn = reader[Employees._LinkedIn].ToString();
            if (reader[Employees._Address] != DBNull.Value) employee.Address = reader[Employees._Address].ToString();
            if (reader[Employees._Suburb] != DBNull.Value) employee.Suburb = reader[Employees._Suburb].ToString();
            if (reader[Employees._PostCode] != DBNull.Value) employee.PostCode = reader[Employees._PostCode].ToString();
            if (reader[Employees._TerminationReason] != DBNull.Value) employee.TerminationReason = reader[Employees._TerminationReason].ToString();
            if (reader[Employees._PostalAddress] != DBNull.Value) employee.PostalAddress = reader[Employees._PostalAddress].ToString();
            if (reader[Employees._PostalSuburb] != DBNull.Value) employee.PostalSuburb = reader[Employees._PostalSuburb].ToString();
            if (reader[Employees._PostalPostCode] != DBNull.Value) employee.PostalPostCode = reader[Employees._PostalPostCode].ToString();
            if (reader[Employees._NextOfKin] != DBNull.Value) employee.NextOfKin = reader[Employees._NextOfKin].ToString();
            if (reader[Employees._KinRelationship] != DBNull.Value) employee.KinRelationship = reader[Employees._KinRelationship].ToString();
            if (reader[Employees._KinHome] != DBNull.Value) employee.KinHome = reader[Employees._KinHome].ToString();
            if (reader[Employees._KinMobile] != DBNull.Value) employee.KinMobile = reader[Employees._KinMobile].ToString();
            if (reader[Employees._KinWork] != DBNull.Value) employee.KinWork = reader[Employees._KinWork].ToString();
            if (reader[Employees._KinAddress] != DBNull.Value) employee.KinAddress = reader[Employees._KinAddress].ToString();
            if (reader[Employees._Doctor] != DBNull.Value) employee.Doctor = reader[Employees._Doctor].ToString();
            if (reader[Employees._Dentist] != DBNull.Value) employee.Dentist = reader[Employees._Dentist].ToString();
            if (reader[Employees._HealthInsurance] != DBNull.Value) employee.HealthInsurance = reader[Employees._HealthInsurance].ToString();
            if (reader[Employees._Allergies] != DBNull.Value) employee.Allergies = reader[Employees._Allergies].ToString();
            if (reader[Employees._Medications] != DBNull.Value) employee.Medications = reader[Employees._Medications].ToString();
            if (reader[Employees._ChargeRate1] != DBNull.Value) employee.ChargeRate1 = decimal.Parse(reader[Employees._ChargeRate1].ToString());
            if (reader[Employees._ChargeRate2] != DBNull.Value) employee.ChargeRate2 = decimal.Parse(reader[Employees._ChargeRate2].ToString());
            if (reader[Employees._ChargeRate3] != DBNull.Value) employee.ChargeRate3 = decimal.Parse(reader[Employees._ChargeRate3].ToString());
            if (reader[Employees._ChargeRate4] != DBNull.Value) employee.ChargeRate4 = decimal.Parse(reader[Employees._ChargeRate4].ToString());
            if (reader[Employees._ChargeRate5] != DBNull.Value) employee.ChargeRate5 = decimal.Parse(reader[Employees._ChargeRate5].ToString());
            if (reader[Employees._ChargeRate6] != DBNull.Value) employee.ChargeRate6 = decimal.Parse(reader[Employees._ChargeRate6].ToString());
            if (reader[Employees._ChargeRate7] != DBNull.Value) employee.ChargeRate7 = decimal.Parse(reader[Employees._ChargeRate7].ToString());
            if (reader[Employees._ChargeRate8] != DBNull.Value) employee.ChargeRate8 = decimal.Parse(reader[Employees._ChargeRate8].ToString());

            // The raw column value is cast to byte[] before conversion, and a NULL photo becomes
            // null on the object.
            if (reader[Employees._Photo] != System.DBNull.Value)
                employee.Photo = byteArrayToImage((byte[])reader[Employees._Photo]);
            else employee.Photo = null;

            return employee;
        }

        /// <summary>
        /// Returns the same instance unchanged. Every read path passes through it before returning.
        /// </summary>
        private static Employee LoadObject(Employee employee)
        {
            return employee;
        }

        /// <summary>
        /// Builds a new list holding LoadObject's result for each employee, keeping the input
        /// order. An empty input gives an empty list.
        /// </summary>
        private static List<Employee> LoadObjects(List<Employee> employees)
        {
            List<Employee> employeesObjs = new List<Employee>();
            foreach (Employee employee in employees)
            {
                employeesObjs.Add(LoadObject(employee));
            }

            return employeesObjs;
        }
	}
}
