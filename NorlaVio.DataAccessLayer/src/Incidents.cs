/*
 * Reads and writes rows of the Incident table as Incident entities through the IDbConnection and
 * IDbCommand objects that DataConnection supplies. Each read method opens its own connection,
 * builds a SELECT statement with a WHERE clause whose values are bound as command parameters, maps
 * each row with ToObject, and passes the result through LoadObjects. Insert, Update and Delete
 * bind the entity's properties to parameters named after the columns held in the static fields.
 * They report success as at least one affected row. Insert also writes the key generated by the
 * database back into the caller's object. Calls share no state beyond the static column-name
 * strings, which nothing here reassigns.
 */
using NorlaVio.BusinessEntities;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static data-access class for incidents. Each method opens and disposes its own connection
    /// inside a using block, so no connection outlives a call and no transaction spans two calls.
    /// </summary>
    public class Incidents : DataAccessObject
    {

        #region Fields

        /// <summary>
        /// Table name spliced into every statement. Changing it retargets all queries, inserts,
        /// updates and deletes at once.
        /// </summary>
        private static string _tableName = "Incident";
        /// <summary>
        /// Primary-key column. ToObject parses it without a DBNull check, and Update and Delete use
        /// it in their WHERE clauses.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Each column-name string from here down is used twice: once to build the INSERT and
        /// UPDATE column lists, and once as the reader index in ToObject. A renamed column
        /// therefore needs only its string changed here, but the matching parameter names in Insert
        /// and Update are literals and must be changed too.
        /// </summary>
        private static string _IncidentNum = "IncidentNum";
        private static string _IncidentTitle = "IncidentTitle";
        private static string _IncidentType = "IncidentType";
        private static string _IncidentDateTime = "IncidentDateTime";
        private static string _IncidentLocation = "IncidentLocation";
        private static string _IncidentStatus = "IncidentStatus";
        private static string _IncidentCategory = "IncidentCategory";
        private static string _PersonReportingIncident = "PersonReportingIncident";
        private static string _Supervisor = "Supervisor";
        private static string _IncidentReviewed = "IncidentReviewed";
        private static string _Shift = "Shift";
        private static string _PersonID = "PersonID";
        private static string _ClientID = "ClientID";
        private static string _AssetID = "AssetID";
        private static string _DepartmentID = "DepartmentID";
        private static string _LocationID = "LocationID";
        private static string _CrewID = "CrewID";
        private static string _JobID = "JobID";
        private static string _ProjectID = "ProjectID";
        private static string _InjuryDescription = "InjuryDescription";
        private static string _InjuryResponse = "InjuryResponse";
        private static string _InjuryNature = "InjuryNature";
        private static string _SiteExperience = "SiteExperience";
        private static string _IndustryExperience = "IndustryExperience";
        private static string _ReportedTo = "ReportedTo";
        private static string _Witness = "Witness";
        private static string _WitnessStatement = "WitnessStatement";
        private static string _OtherWitness = "OtherWitness";
        private static string _OtherWitnessStatement = "OtherWitnessStatement";
        private static string _DrugTest = "DrugTest";
        private static string _DrugTestResult = "DrugTestResult";
        private static string _AlcoholTest = "AlcoholTest";
        private static string _AlcoholTestResult = "AlcoholTestResult";
        private static string _InjuryType = "InjuryType";
        private static string _BodyLocation = "BodyLocation";
        private static string _AssetDamage = "AssetDamage";
        private static string _DamageType = "DamageType";
        private static string _DamageResponse = "DamageResponse";
        private static string _IncidentComments = "IncidentComments";
        private static string _FollowUpRequired = "FollowUpRequired";
        private static string _ActionType = "ActionType";
        private static string _SafetyControlType = "SafetyControlType";
        private static string _FollowUpDetails = "FollowUpDetails";

        #endregion

        #region Methods

        /// <summary>
        /// Returns every row of the table as a list. An empty table yields an empty list, not null.
        /// </summary>
        public static List<Incident> SelectAll()
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // No WHERE or ORDER BY is used, so the row order is whatever the database returns.
                string commandStatement = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                connection.Open();
                // Each row is mapped as soon as it is read, so all values are copied into Incident
                // objects before the using block disposes the connection.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            // LoadObjects builds a new list holding the same Incident instances that ToObject
            // created.
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Looks up one incident by primary key. Returns null when no row with a positive ID is
        /// found.
        /// </summary>
        public static Incident SelectById(int id)
        {
            // Starts as a new Incident, so when no row matches, the ID check below sees whatever
            // ID a freshly constructed Incident carries.
            Incident incident = new Incident();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // With the fields above this becomes "SELECT * FROM Incident WHERE ID=@ID". The id
                // is bound as a parameter, not spliced into the text.
                string commandStatement = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // The loop keeps only the last row read. On a unique key at most one row comes
                // back, so this is just the single match.
                while (reader.Read())
                {
                    incident = ToObject(reader);
                }
            }
            // Only a positive ID counts as found. A row whose ID is zero or negative is treated
            // the same as no row and yields null.
            if (incident.ID > 0)
            {
                return LoadObject(incident);
            }
            return null;
        }

        /// <summary>
        /// Equality filter on one column. The enum member's name is spliced in as the column name,
        /// so each member of Constants.IncidentFields must match a column of the table exactly.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName, object value)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, fieldName IncidentStatus produces "SELECT * FROM Incident WHERE
                // IncidentStatus = @value". Only the value is parameterised, while the column name
                // comes from the enum.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                // The value is passed as an object and its database type is left to AddParameter.
                // A value whose type does not suit the column surfaces as an error from the
                // database at ExecuteReader.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        public static List<Incident> SelectBy(Constants.IncidentFields fieldName, string operatorType, object value)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The statement has the shape "WHERE <field> <CheckOperator result> @value", with
                // single spaces around the operator.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Two conditions that must both hold. The AND is fixed in the statement text, unlike the
        /// overload below that takes the joining word from the caller.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName1, string operatorType1, object value1, Constants.IncidentFields fieldName2, string operatorType2, object value2)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Each condition gets its own parameter name (@value1, @value2), so the same
                // column may appear in both conditions with different values, for example an
                // IncidentDateTime range using a lower and an upper bound.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Two conditions joined by caller-supplied text. The join text is placed into the
        /// statement exactly as given, without going through CheckOperator.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.IncidentFields fieldName2, string operatorType2, object value2)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // With joinOperand "OR" the statement reads "... WHERE <field1> <op1> @value1  OR
                // <field2> <op2> @value2". The extra spaces are harmless to SQL.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Three conditions joined by two caller-supplied words. No parentheses are added, so
        /// standard SQL precedence decides the grouping.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.IncidentFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.IncidentFields fieldName3, string operatorType3, object value3)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Because AND binds tighter than OR, joinOperand1 "OR" with joinOperand2 "AND"
                // evaluates as A OR (B AND C), not (A OR B) AND C. Callers needing the other
                // grouping cannot get it from this overload.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Equality filter on one column, with rows sorted by a second enum column in the
        /// database's default (ascending) order.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName, object value, Constants.IncidentFields sortField)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column is spliced in from the enum name like the filter column, so it
                // must also be a real column of the table.
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Combines the operator-checked single condition with an ORDER BY on an enum column. It is
        /// otherwise identical to the three-argument overload.
        /// </summary>
        public static List<Incident> SelectBy(Constants.IncidentFields fieldName, string operatorType, object value, Constants.IncidentFields sortField)
        {
            List<Incident> incidents = new List<Incident>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, fieldName IncidentStatus, sortField IncidentDateTime and an
                // operator accepted by CheckOperator give "WHERE IncidentStatus <op> @value ORDER
                // BY IncidentDateTime".
                string commandStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    incidents.Add(ToObject(reader));
                }
            }
            return LoadObjects(incidents);
        }

        /// <summary>
        /// Inserts a new row from every property except ID, then stores the generated key in
        /// incident.ID. The ref modifier lets the caller's variable refer to the updated object
        /// after the call.
        /// </summary>
        public static bool Insert(ref Incident incident)
        {
            int affectedRows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // 43 columns are listed, with one value parameter per column in the same order.
                // SET @ID = SCOPE_IDENTITY() then returns the identity value generated by this
                // INSERT in the same scope, unaffected by inserts made by triggers.
                string commandStatement = "INSERT INTO " + _tableName + " (" + _IncidentNum + ", " + _IncidentTitle + ", " + _IncidentType + ", " + _IncidentDateTime + ", " + _IncidentLocation + ", " + _IncidentStatus + ", " + _IncidentCategory + ", " + _PersonReportingIncident + ", " + _Supervisor + ", " + _IncidentReviewed + ", " + _Shift + ", " + _PersonID + ", " + _ClientID + ", " + _AssetID + ", " + _DepartmentID + ", " + _LocationID + ", " + _CrewID + ", " + _JobID + ", " + _ProjectID + ", " + _InjuryDescription + ", " + _InjuryResponse + ", " + _InjuryNature + ", " + _SiteExperience + ", " + _IndustryExperience + ", " + _ReportedTo + ", " + _Witness + ", " + _WitnessStatement + ", " + _OtherWitness + ", " + _OtherWitnessStatement + ", " + _DrugTest + ", " + _DrugTestResult + ", " + _AlcoholTest + ", " + _AlcoholTestResult + ", " + _InjuryType + ", " + _BodyLocation + ", " + _AssetDamage + ", " + _DamageType + ", " + _DamageResponse + ", " + _IncidentComments + ", " + _FollowUpRequired + ", " + _ActionType + ", " + _SafetyControlType + ", " + _FollowUpDetails + ") VALUES (@IncidentNum, @IncidentTitle, @IncidentType, @IncidentDateTime, @IncidentLocation, @IncidentStatus, @IncidentCategory, @PersonReportingIncident, @Supervisor, @IncidentReviewed, @Shift, @PersonID, @ClientID, @AssetID, @DepartmentID, @LocationID, @CrewID, @JobID, @ProjectID, @InjuryDescription, @InjuryResponse, @InjuryNature, @SiteExperience, @IndustryExperience, @ReportedTo, @Witness, @WitnessStatement, @OtherWitness, @OtherWitnessStatement, @DrugTest, @DrugTestResult, @AlcoholTest, @AlcoholTestResult, @InjuryType, @BodyLocation, @AssetDamage, @DamageType, @DamageResponse, @IncidentComments, @FollowUpRequired, @ActionType, @SafetyControlType, @FollowUpDetails) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                // Parameter names must match the @-names in the VALUES list. A column added to the
                // statement above needs a matching AddParameter line here.
                AddParameter(command, "IncidentNum", incident.IncidentNum);
                AddParameter(command, "IncidentTitle", incident.IncidentTitle);
                AddParameter(command, "IncidentType", incident.IncidentType);
                AddParameter(command, "IncidentDateTime", incident.IncidentDateTime);
                AddParameter(command, "IncidentLocation", incident.IncidentLocation);
                AddParameter(command, "IncidentStatus", incident.IncidentStatus);
                AddParameter(command, "IncidentCategory", incident.IncidentCategory);
                AddParameter(command, "PersonReportingIncident", incident.PersonReportingIncident);
                AddParameter(command, "Supervisor", incident.Supervisor);
                AddParameter(command, "IncidentReviewed", incident.IncidentReviewed);
                AddParameter(command, "Shift", incident.Shift);
                AddParameter(command, "PersonID", incident.PersonID);
                AddParameter(command, "ClientID", incident.ClientID);
                AddParameter(command, "AssetID", incident.AssetID);
                AddParameter(command, "DepartmentID", incident.DepartmentID);
                AddParameter(command, "LocationID", incident.LocationID);
                AddParameter(command, "CrewID", incident.CrewID);
                AddParameter(command, "JobID", incident.JobID);
                AddParameter(command, "ProjectID", incident.ProjectID);
                AddParameter(command, "InjuryDescription", incident.InjuryDescription);
                AddParameter(command, "InjuryResponse", incident.InjuryResponse);
                AddParameter(command, "InjuryNature", incident.InjuryNature);
                AddParameter(command, "SiteExperience", incident.SiteExperience);
                AddParameter(command, "IndustryExperience", incident.IndustryExperience);
                AddParameter(command, "ReportedTo", incident.ReportedTo);
                AddParameter(command, "Witness", incident.Witness);
                AddParameter(command, "WitnessStatement", incident.WitnessStatement);
                AddParameter(command, "OtherWitness", incident.OtherWitness);
                AddParameter(command, "OtherWitnessStatement", incident.OtherWitnessStatement);
                AddParameter(command, "DrugTest", incident.DrugTest);
                AddParameter(command, "DrugTestResult", incident.DrugTestResult);
                AddParameter(command, "AlcoholTest", incident.AlcoholTest);
                AddParameter(command, "AlcoholTestResult", incident.AlcoholTestResult);
                AddParameter(command, "InjuryType", incident.InjuryType);
                AddParameter(command, "BodyLocation", incident.BodyLocation);
                AddParameter(command, "AssetDamage", incident.AssetDamage);
                AddParameter(command, "DamageType", incident.DamageType);
                AddParameter(command, "DamageResponse", incident.DamageResponse);
                AddParameter(command, "IncidentComments", incident.IncidentComments);
                AddParameter(command, "FollowUpRequired", incident.FollowUpRequired);
                AddParameter(command, "ActionType", incident.ActionType);
                AddParameter(command, "SafetyControlType", incident.SafetyControlType);
                AddParameter(command, "FollowUpDetails", incident.FollowUpDetails);
                // Output parameter that receives SCOPE_IDENTITY(). It is declared Int32 so the
                // value can be unboxed with a plain int cast below.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is fetched from the collection by name before execution, so its
                // Value can be read once the command has run.
                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                // Output parameter values become available only after execution, which is why ID
                // is read after this call and not before.
                affectedRows = command.ExecuteNonQuery();
                // Unboxing with (int) requires the output value to be a boxed Int32. A null or
                // DBNull value here would make the cast throw before the method returns.
                incident.ID = (int)idParameter.Value;
            }
            // True when the INSERT affected at least one row. The SET statement in the same batch
            // does not add to the count.
            return affectedRows > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches incident.ID. All 43 columns
        /// are written, so a property left unset on the object replaces the stored value.
        /// </summary>
        public static bool Update(Incident incident)
        {
            int affectedRows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Each column is set to the parameter of the same name, and the WHERE clause
                // limits the update to one key. An ID that matches no row updates nothing.
                string commandStatement = "UPDATE " + _tableName + " SET " + _IncidentNum + "=@IncidentNum, " + _IncidentTitle + "=@IncidentTitle, " + _IncidentType + "=@IncidentType, " + _IncidentDateTime + "=@IncidentDateTime, " + _IncidentLocation + "=@IncidentLocation, " + _IncidentStatus + "=@IncidentStatus, " + _IncidentCategory + "=@IncidentCategory, " + _PersonReportingIncident + "=@PersonReportingIncident, " + _Supervisor + "=@Supervisor, " + _IncidentReviewed + "=@IncidentReviewed, " + _Shift + "=@Shift, " + _PersonID + "=@PersonID, " + _ClientID + "=@ClientID, " + _AssetID + "=@AssetID, " + _DepartmentID + "=@DepartmentID, " + _LocationID + "=@LocationID, " + _CrewID + "=@CrewID, " + _JobID + "=@JobID, " + _ProjectID + "=@ProjectID, " + _InjuryDescription + "=@InjuryDescription, " + _InjuryResponse + "=@InjuryResponse, " + _InjuryNature + "=@InjuryNature, " + _SiteExperience + "=@SiteExperience, " + _IndustryExperience + "=@IndustryExperience, " + _ReportedTo + "=@ReportedTo, " + _Witness + "=@Witness, " + _WitnessStatement + "=@WitnessStatement, " + _OtherWitness + "=@OtherWitness, " + _OtherWitnessStatement + "=@OtherWitnessStatement, " + _DrugTest + "=@DrugTest, " + _DrugTestResult + "=@DrugTestResult, " + _AlcoholTest + "=@AlcoholTest, " + _AlcoholTestResult + "=@AlcoholTestResult, " + _InjuryType + "=@InjuryType, " + _BodyLocation + "=@BodyLocation, " + _AssetDamage + "=@AssetDamage, " + _DamageType + "=@DamageType, " + _DamageResponse + "=@DamageResponse, " + _IncidentComments + "=@IncidentComments, " + _FollowUpRequired + "=@FollowUpRequired, " + _ActionType + "=@ActionType, " + _SafetyControlType + "=@SafetyControlType, " + _FollowUpDetails + "=@FollowUpDetails WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                // The key is bound first, but the order of AddParameter calls does not matter as
                // long as every @-name in the statement has a parameter.
                AddParameter(command, "ID", incident.ID);
                AddParameter(command, "IncidentNum", incident.IncidentNum);
                AddParameter(command, "IncidentTitle", incident.IncidentTitle);
                AddParameter(command, "IncidentType", incident.IncidentType);
                AddParameter(command, "IncidentDateTime", incident.IncidentDateTime);
                AddParameter(command, "IncidentLocation", incident.IncidentLocation);
                AddParameter(command, "IncidentStatus", incident.IncidentStatus);
                AddParameter(command, "IncidentCategory", incident.IncidentCategory);
                AddParameter(command, "PersonReportingIncident", incident.PersonReportingIncident);
                AddParameter(command, "Supervisor", incident.Supervisor);
                AddParameter(command, "IncidentReviewed", incident.IncidentReviewed);
                AddParameter(command, "Shift", incident.Shift);
                AddParameter(command, "PersonID", incident.PersonID);
                AddParameter(command, "ClientID", incident.ClientID);
                AddParameter(command, "AssetID", incident.AssetID);
                AddParameter(command, "DepartmentID", incident.DepartmentID);
                AddParameter(command, "LocationID", incident.LocationID);
                AddParameter(command, "CrewID", incident.CrewID);
                AddParameter(command, "JobID", incident.JobID);
                AddParameter(command, "ProjectID", incident.ProjectID);
                AddParameter(command, "InjuryDescription", incident.InjuryDescription);
                AddParameter(command, "InjuryResponse", incident.InjuryResponse);
                AddParameter(command, "InjuryNature", incident.InjuryNature);
                AddParameter(command, "SiteExperience", incident.SiteExperience);
                AddParameter(command, "IndustryExperience", incident.IndustryExperience);
                AddParameter(command, "ReportedTo", incident.ReportedTo);
                AddParameter(command, "Witness", incident.Witness);
                AddParameter(command, "WitnessStatement", incident.WitnessStatement);
                AddParameter(command, "OtherWitness", incident.OtherWitness);
                AddParameter(command, "OtherWitnessStatement", incident.OtherWitnessStatement);
                AddParameter(command, "DrugTest", incident.DrugTest);
                AddParameter(command, "DrugTestResult", incident.DrugTestResult);
                AddParameter(command, "AlcoholTest", incident.AlcoholTest);
                AddParameter(command, "AlcoholTestResult", incident.AlcoholTestResult);
                AddParameter(command, "InjuryType", incident.InjuryType);
                AddParameter(command, "BodyLocation", incident.BodyLocation);
                AddParameter(command, "AssetDamage", incident.AssetDamage);
                AddParameter(command, "DamageType", incident.DamageType);
                AddParameter(command, "DamageResponse", incident.DamageResponse);
                AddParameter(command, "IncidentComments", incident.IncidentComments);
                AddParameter(command, "FollowUpRequired", incident.FollowUpRequired);
                AddParameter(command, "ActionType", incident.ActionType);
                AddParameter(command, "SafetyControlType", incident.SafetyControlType);
                AddParameter(command, "FollowUpDetails", incident.FollowUpDetails);
                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }
            // False when no row had the given ID, so callers can tell a missing row from a
            // successful update.
            return affectedRows > 0;
        }

        /// <summary>
        /// Deletes by key only. No other property of the passed object is consulted.
        /// </summary>
        public static bool Delete(Incident incident)
        {
            int affectedRows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Produces "DELETE FROM Incident WHERE ID=@ID", with the key bound as a parameter.
                string commandStatement = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                AddParameter(command, "ID", incident.ID);
                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }
            // False when the ID matched no row, for example when the incident was already deleted.
            return affectedRows > 0;
        }

        /// <summary>
        /// Removes every row of the table in one statement, without a WHERE clause.
        /// </summary>
        public static bool DeleteAll()
        {
            int affectedRows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandStatement = "DELETE FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, commandStatement);
                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }
            // Also false on a table that was already empty, because zero rows were affected.
            return affectedRows > 0;
        }

        /// <summary>
        /// Builds one Incident from the reader's current row, so it must be called only after Read
        /// has returned true. Every column it indexes must be present in the result, which the
        /// SELECT * queries above provide.
        /// </summary>
        private static Incident ToObject(IDataReader reader)
        {
            Incident incident = new Incident();
            // ID is parsed without a DBNull check, so a null key would make int.Parse throw. The
            // other columns are guarded below.
            incident.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is guarded by a DBNull check. When the column is null the
            // property keeps whatever value a new Incident carries.
            if (reader[_IncidentNum] != System.DBNull.Value)
            {
                incident.IncidentNum = reader[_IncidentNum].ToString();
            }
            if (reader[_IncidentTitle] != System.DBNull.Value)
            {
                incident.IncidentTitle = reader[_IncidentTitle].ToString();
            }
            if (reader[_IncidentType] != System.DBNull.Value)
            {
                // Integer columns are read by converting the value to text and parsing it back
                // with int.Parse. A non-integer value in such a column throws FormatException.
                incident.IncidentType = int.Parse(reader[_IncidentType].ToString());
            }
            if (reader[_IncidentDateTime] != System.DBNull.Value)
            {
                // DateTime.Parse reads the text form of the value using the current culture. The
                // parse round-trip therefore depends on the culture producing and reading the same
                // format.
                incident.IncidentDateTime = DateTime.Parse(reader[_IncidentDateTime].ToString());
            }
            if (reader[_IncidentLocation] != System.DBNull.Value)
            {
                incident.IncidentLocation = reader[_IncidentLocation].ToString();
            }
            if (reader[_IncidentStatus] != System.DBNull.Value)
            {
                incident.IncidentStatus = int.Parse(reader[_IncidentStatus].ToString());
            }
            if (reader[_IncidentCategory] != System.DBNull.Value)
            {
                incident.IncidentCategory = int.Parse(reader[_IncidentCategory].ToString());
            }
            if (reader[_PersonReportingIncident] != System.DBNull.Value)
            {
                incident.PersonReportingIncident = int.Parse(reader[_PersonReportingIncident].ToString());
            }
            if (reader[_Supervisor] != System.DBNull.Value)
            {
                incident.Supervisor = int.Parse(reader[_Supervisor].ToString());
            }
            if (reader[_IncidentReviewed] != System.DBNull.Value)
            {
                // Same DateTime parse path as IncidentDateTime, applied to the review timestamp.
                incident.IncidentReviewed = DateTime.Parse(reader[_IncidentReviewed].ToString());
            }
            if (reader[_Shift] != System.DBNull.Value)
            {
                incident.Shift = int.Parse(reader[_Shift].ToString());
            }
            if (reader[_PersonID] != System.DBNull.Value)
            {
                incident.PersonID = int.Parse(reader[_PersonID].ToString());
            }
            if (reader[_ClientID] != System.DBNull.Value)
            {
                incident.ClientID = int.Parse(reader[_ClientID].ToString());
            }
            if (reader[_AssetID] != System.DBNull.Value)
            {
                incident.AssetID = int.Parse(reader[_AssetID].ToString());
            }
            if (reader[_DepartmentID] != System.DBNull.Value)
            {
                incident.DepartmentID = int.Parse(reader[_DepartmentID].ToString());
            }
            if (reader[_LocationID] != System.DBNull.Value)
            {
                incident.LocationID = int.Parse(reader[_LocationID].ToString());
            }
            if (reader[_CrewID] != System.DBNull.Value)
            {
                incident.CrewID = int.Parse(reader[_CrewID].ToString());
            }
            if (reader[_JobID] != System.DBNull.Value)
            {
                incident.JobID = int.Parse(reader[_JobID].ToString());
            }
            if (reader[_ProjectID] != System.DBNull.Value)
            {
                incident.ProjectID = int.Parse(reader[_ProjectID].ToString());
            }
            if (reader[_InjuryDescription] != System.DBNull.Value)
            {
                incident.InjuryDescription = reader[_InjuryDescription].ToString();
            }
            if (reader[_InjuryResponse] != System.DBNull.Value)
            {
                incident.InjuryResponse = int.Parse(reader[_InjuryResponse].ToString());
            }
            if (reader[_InjuryNature] != System.DBNull.Value)
            {
                incident.InjuryNature = int.Parse(reader[_InjuryNature].ToString());
            }
            if (reader[_SiteExperience] != System.DBNull.Value)
            {
                incident.SiteExperience = reader[_SiteExperience].ToString();
            }
            if (reader[_IndustryExperience] != System.DBNull.Value)
            {
                incident.IndustryExperience = reader[_IndustryExperience].ToString();
            }
            if (reader[_ReportedTo] != System.DBNull.Value)
            {
                incident.ReportedTo = int.Parse(reader[_ReportedTo].ToString());
            }
            if (reader[_Witness] != System.DBNull.Value)
            {
                incident.Witness = int.Parse(reader[_Witness].ToString());
            }
            if (reader[_WitnessStatement] != System.DBNull.Value)
            {
                incident.WitnessStatement = reader[_WitnessStatement].ToString();
            }
            if (reader[_OtherWitness] != System.DBNull.Value)
            {
                incident.OtherWitness = reader[_OtherWitness].ToString();
            }
            if (reader[_OtherWitnessStatement] != System.DBNull.Value)
            {
                incident.OtherWitnessStatement = reader[_OtherWitnessStatement].ToString();
            }
            if (reader[_DrugTest] != System.DBNull.Value)
            {
                // bool.Parse accepts the "True" or "False" text that a Boolean value's ToString
                // produces. A column returned as a number such as 1 or 0 would throw
                // FormatException.
                incident.DrugTest = bool.Parse(reader[_DrugTest].ToString());
            }
            if (reader[_DrugTestResult] != System.DBNull.Value)
            {
                incident.DrugTestResult = int.Parse(reader[_DrugTestResult].ToString());
            }
            if (reader[_AlcoholTest] != System.DBNull.Value)
            {
                incident.AlcoholTest = bool.Parse(reader[_AlcoholTest].ToString());
            }
            if (reader[_AlcoholTestResult] != System.DBNull.Value)
            {
                incident.AlcoholTestResult = int.Parse(reader[_AlcoholTestResult].ToString());
            }
            if (reader[_InjuryType] != System.DBNull.Value)
            {
                incident.InjuryType = int.Parse(reader[_InjuryType].ToString());
            }
            if (reader[_BodyLocation] != System.DBNull.Value)
            {
                incident.BodyLocation = reader[_BodyLocation].ToString();
            }
            if (reader[_AssetDamage] != System.DBNull.Value)
            {
                incident.AssetDamage = reader[_AssetDamage].ToString();
            }
            if (reader[_DamageType] != System.DBNull.Value)
            {
                incident.DamageType = int.Parse(reader[_DamageType].ToString());
            }
            if (reader[_DamageResponse] != System.DBNull.Value)
            {
                incident.DamageResponse = int.Parse(reader[_DamageResponse].ToString());
            }
            if (reader[_IncidentComments] != System.DBNull.Value)
            {
                incident.IncidentComments = reader[_IncidentComments].ToString();
            }
            if (reader[_FollowUpRequired] != System.DBNull.Value)
            {
                // Same Boolean parse path as DrugTest and AlcoholTest. A null value leaves the
                // property at the Incident default.
                incident.FollowUpRequired = bool.Parse(reader[_FollowUpRequired].ToString());
            }
            if (reader[_ActionType] != System.DBNull.Value)
            {
                incident.ActionType = int.Parse(reader[_ActionType].ToString());
            }
            if (reader[_SafetyControlType] != System.DBNull.Value)
            {
                incident.SafetyControlType = int.Parse(reader[_SafetyControlType].ToString());
            }
            if (reader[_FollowUpDetails] != System.DBNull.Value)
            {
                incident.FollowUpDetails = reader[_FollowUpDetails].ToString();
            }
            // The returned object holds only values copied from the row, so it stays usable after
            // the reader and connection are disposed.
            return incident;
        }

        /// <summary>
        /// Hook applied to every incident returned by SelectById and the SelectAll/SelectBy family.
        /// It currently returns the same instance unchanged.
        /// </summary>
        private static Incident LoadObject(Incident incident)
        {
            return incident;
        }

        /// <summary>
        /// Runs LoadObject over each incident in order and collects the results into a fresh list,
        /// so the input order is preserved. An empty input yields an empty list.
        /// </summary>
        private static List<Incident> LoadObjects(List<Incident> incidents)
        {
            // A new list is built instead of reusing the input, so any change LoadObject makes to
            // what it returns is reflected in the returned list.
            List<Incident> list = new List<Incident>();
            foreach (Incident incident in incidents)
            {
                list.Add(LoadObject(incident));
            }
            return list;
        }

        #endregion
    }
}
