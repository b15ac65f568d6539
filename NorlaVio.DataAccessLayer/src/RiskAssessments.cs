/*
 * Maps rows of the RiskAssessment table to RiskAssessment entities and back. Each public method
 * opens the connection returned by DataConnection.Connection() inside its own using block and
 * builds SQL text from the static table and column names. Caller values are bound as parameters
 * through AddParameter. Select methods pass each row through ToObject and send the results through
 * LoadObjects, or through LoadObject for the single-key lookup. Insert, Update, Delete and
 * DeleteAll report success as a non-zero affected row count, and Insert also writes the
 * database-generated key back into the entity it was given.
 */
using System.Collections.Generic;
using System.Data;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Every member is static, so callers use the class without creating an instance. The
    /// column-name strings below are written straight into the SQL text, so each must match its
    /// database column name exactly.
    /// </summary>
    public class RiskAssessments : DataAccessObject
    {
        /// <summary>
        /// Name of the RiskAssessment table.
        /// </summary>
        private static string _tableName = "RiskAssessment";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _AssessmentDate = "AssessmentDate";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _ProjectID = "ProjectID";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _JobID = "JobID";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _AssetID = "AssetID";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _AssessorID = "AssessorID";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _LikelyRisk = "LikelyRisk";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _ConsequenceRisk = "ConsequenceRisk";
        /// <summary>        
        /// Column in the RiskAssessment table.
        /// </summary>
        private static string _RiskScore = "RiskScore";

        #region Selects

        /// <summary>
        /// Return a collection of all the records in
        /// the RiskAssessment table
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectAll()
        {
            // The list is filled in reader order. An empty table gives an empty list, not null.
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            // The using block disposes the connection when the block ends, so every row must be
            // read inside it. The list is only handed on after the block closes.
            using (IDbConnection connection = DataConnection.Connection())
            {
                // There is no WHERE or ORDER BY clause, so the rows come back in whatever order
                // the database returns them.
                string queryString = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, queryString);
                // The connection is opened only after the command has been built against it, and
                // just before the reader is needed.
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {       
                    // ToObject reads the reader's current row, so it must run after Read returns
                    // true and before the next call to Read.
                    riskassessments.Add(ToObject(reader));
                }
            }
            // LoadObjects copies the entities into a new list, passing each one through
            // LoadObject.
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a specific record in the RiskAssessment table
        /// </summary>
        /// <param name="id">ID</param>
        /// <returns>A RiskAssessment object</returns>
        public static RiskAssessment SelectById(int id)
        {
            // The method starts from a blank entity rather than null, so the ID check below still
            // works when no row matches. In that case it inspects the ID of a newly constructed
            // RiskAssessment.
            RiskAssessment riskassessment = new RiskAssessment();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the table and key column names are formatted into the text, and the id
                // travels as a parameter. For id 42 the text is "SELECT * FROM RiskAssessment
                // WHERE ID=@ID", with 42 bound to ID.
                string queryString = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // Each row read overwrites the entity, so if several rows shared the key, the last
                // one read would be returned.
                while (reader.Read())
                {
                    riskassessment = ToObject(reader);
                }
            }
            // An ID of zero or below is treated as "not found". A stored row whose ID is zero or
            // negative is therefore also reported as null.
            if (riskassessment.ID > 0)
            {
                return LoadObject(riskassessment);
            }
            else
            {
                // Callers must check for null before using the result.
                return null;
            }
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(Constants.RiskAssessmentFields fieldName, object value)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum value is concatenated, so its member name becomes the column name. With
                // a member named ProjectID and value 7, the text is "SELECT * FROM RiskAssessment
                // WHERE ProjectID = @value" with 7 bound. This is why enum member names must spell
                // real column names.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
                                 + " = @value";
                IDbCommand command = DataConnection.Command(connection, queryString);
                // Only the value is sent as a parameter. The column name comes from the enum, not
                // from free text.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(Constants.RiskAssessmentFields fieldName, string operatorType, object value)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator string passes through CheckOperator, and whatever it returns is
                // placed between the column and the parameter. For AssetID, "<=" and 3, the text
                // ends "WHERE AssetID <= @value" with 3 bound.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
		                         + " "
		                         + CheckOperator(operatorType)
		                         + " @value";
                IDbCommand command = DataConnection.Command(connection, queryString);
                // The parameter name must match the @value placeholder in the text.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(
            Constants.RiskAssessmentFields fieldName1,
            string operatorType1,
            object value1,
            Constants.RiskAssessmentFields fieldName2,
		    string operatorType2,
            object value2)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The two conditions are always joined with AND. For ProjectID ">=" 1 and JobID
                // "=" 5, the text is "SELECT * FROM RiskAssessment WHERE ProjectID >= @value1 AND
                // JobID = @value2".
                var queryString = "SELECT * FROM " 
                                 + _tableName
	                             + " WHERE "
	                             + fieldName1
		                         + " "
		                         + CheckOperator(operatorType1)
		                         + " @value1 AND "
                                 + fieldName2
		                         + " "
		                         + CheckOperator(operatorType2)
		                         + " @value2";
                IDbCommand command = DataConnection.Command(connection, queryString);
                // Each placeholder in the text needs a parameter of the same name. Here @value1
                // belongs to the first condition and @value2 to the second.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }


        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(
           Constants.RiskAssessmentFields fieldName1,
           string operatorType1,
           object value1,
           string joinOperand,
           Constants.RiskAssessmentFields fieldName2,
           string operatorType2,
           object value2)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // joinOperand is written into the text exactly as given between the two
                // conditions. It must therefore be a SQL logical connector such as AND or OR.
                var queryString = "SELECT * FROM " 
	                             + _tableName
	                             + " WHERE "
	                             + fieldName1
		                         + " "
		                         + CheckOperator(operatorType1)
		                         + " @value1  "
                                 + joinOperand
                                 + " "
                                 + fieldName2
		                         + " "
		                         + CheckOperator(operatorType2)
		                         + " @value2";
                IDbCommand command = DataConnection.Command(connection, queryString);
                // value1 binds to the first condition and value2 to the second, matching the order
                // in which they appear in the text.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(
            Constants.RiskAssessmentFields fieldName1,
            string operatorType1,
            object value1,
            string joinOperand1,
            Constants.RiskAssessmentFields fieldName2,
		    string operatorType2,
		    object value2,
		    string joinOperand2,
            Constants.RiskAssessmentFields fieldName3,
		    string operatorType3,
            object value3)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // No parentheses are added, so SQL precedence decides how the three conditions
                // group. AND binds tighter than OR, so "A OR B AND C" is evaluated as A OR (B AND
                // C), not (A OR B) AND C.
                var queryString = "SELECT * FROM "
                                 + _tableName
	                             + " WHERE "
	                             + fieldName1
		                         + " "
		                         + CheckOperator(operatorType1)
		                         + " @value1  "
                                 + joinOperand1
                                 + " "
                                 + fieldName2
		                         + " "
		                         + CheckOperator(operatorType2)
		                         + " @value2   "
                                 + joinOperand2
                                 + " "
                                 + fieldName3
		                         + " "
		                         + CheckOperator(operatorType3)
		                         + " @value3";
                IDbCommand command = DataConnection.Command(connection, queryString);
                // There are three parameters, one per condition, named to match the @value1,
                // @value2 and @value3 placeholders.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(Constants.RiskAssessmentFields fieldName, object value, Constants.RiskAssessmentFields sortField)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column's enum name follows ORDER BY with no direction given, so SQL's
                // default ascending order applies. For a filter on ProjectID sorted by
                // AssessmentDate, the text ends "ORDER BY AssessmentDate".
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
                                 + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the RiskAssessment table for the specified field/value pair
        /// </summary>
        /// <returns>A List of RiskAssessment objects</returns>
        public static List<RiskAssessment> SelectBy(Constants.RiskAssessmentFields fieldName, string operatorType, object value, Constants.RiskAssessmentFields sortField)
        {
            List<RiskAssessment> riskassessments = new List<RiskAssessment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // This combines the checked comparison operator with the ascending sort on the
                // enum-named column.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
		                         + " "
		                         + CheckOperator(operatorType)
		                         + " @value"
                                 + " ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    riskassessments.Add(ToObject(reader));
                }
            }
            return LoadObjects(riskassessments);
        }

        #endregion Selects

        #region CUD (Create,Update,Delete) methods

        /// <summary>
        /// Inserts a record into the RiskAssessment table
        /// </summary>
        /// <param name="riskassessment"> riskassessment object</param>
        /// <returns>True if record is inserted, False if insert fails</returns>
        public static bool Insert(ref RiskAssessment riskassessment)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The ID column is left out of the column list, so the database assigns it. The
                // trailing T-SQL statement SET @ID = SCOPE_IDENTITY() copies the identity value
                // created by this insert, in the same scope, into the ID output parameter.
                string queryString = "INSERT INTO "
                                    + _tableName
                                    + " ("
                                    + _AssessmentDate + ", "
                                    + _ProjectID + ", "
                                    + _JobID + ", "
                                    + _AssetID + ", "
                                    + _AssessorID + ", "
                                    + _LikelyRisk + ", "
                                    + _ConsequenceRisk + ", "
                                    + _RiskScore
                                    + ") " 
                                    + "VALUES (@AssessmentDate, @ProjectID, @JobID, @AssetID, @AssessorID, @LikelyRisk, @ConsequenceRisk, @RiskScore) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, queryString);

                // Each column in the INSERT list gets one parameter, named like its placeholder in
                // VALUES.
                AddParameter(command, "AssessmentDate", riskassessment.AssessmentDate);
                AddParameter(command, "ProjectID", riskassessment.ProjectID);
                AddParameter(command, "JobID", riskassessment.JobID);
                AddParameter(command, "AssetID", riskassessment.AssetID);
                AddParameter(command, "AssessorID", riskassessment.AssessorID);
                AddParameter(command, "LikelyRisk", riskassessment.LikelyRisk);
                AddParameter(command, "ConsequenceRisk", riskassessment.ConsequenceRisk);
                AddParameter(command, "RiskScore", riskassessment.RiskScore);
                // The ID parameter is declared as an Int32 output with no input value. It has to
                // be added before execution so the batch's SET statement has somewhere to write.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read once the command
                // has run.
                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                // ExecuteNonQuery returns the number of rows the INSERT affected, which is 1 for a
                // successful single-row insert.
                result = command.ExecuteNonQuery();
                // The generated key is copied into the passed entity, so after the call its ID is
                // the new row's key.
                riskassessment.ID = (int)idParameter.Value;
            }
            // Returns true when at least one row was inserted.
            return (result > 0);
        }

        /// <summary>
        /// Updates a record in the RiskAssessment table
        /// </summary>
        /// <param name="riskassessment">RiskAssessment object</param>
        /// <returns>True if record is udpated, false if update fails</returns>
        public static bool Update(RiskAssessment riskassessment)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every non-key column is overwritten from the entity, so callers must fill in all
                // properties, not only the changed ones. The ID property selects which row is
                // updated.
                string queryString = "UPDATE "
                                    + _tableName
                                    + " SET "
                                    + _AssessmentDate + "=@AssessmentDate, "
                                    + _ProjectID + "=@ProjectID, "
                                    + _JobID + "=@JobID, "
                                    + _AssetID + "=@AssetID, "
                                    + _AssessorID + "=@AssessorID, "
                                    + _LikelyRisk + "=@LikelyRisk, "
                                    + _ConsequenceRisk + "=@ConsequenceRisk, "
                                    + _RiskScore + "=@RiskScore WHERE "
                                    + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, queryString);
                
                // ID binds the WHERE clause, and the remaining parameters bind the SET list.
                AddParameter(command, "ID", riskassessment.ID);
                AddParameter(command, "AssessmentDate", riskassessment.AssessmentDate);
                AddParameter(command, "ProjectID", riskassessment.ProjectID);
                AddParameter(command, "JobID", riskassessment.JobID);
                AddParameter(command, "AssetID", riskassessment.AssetID);
                AddParameter(command, "AssessorID", riskassessment.AssessorID);
                AddParameter(command, "LikelyRisk", riskassessment.LikelyRisk);
                AddParameter(command, "ConsequenceRisk", riskassessment.ConsequenceRisk);
                AddParameter(command, "RiskScore", riskassessment.RiskScore);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // Returns false when no row has the entity's ID, because zero rows are affected.
            return (result > 0);
        }

        /// <summary>
        /// Deletes a record from the RiskAssessment table by primary key
        /// </summary>
        /// <param name="riskassessment">riskassessment object</param>
        /// <returns>True if delete is successful, false if it is not.</returns>
        public static bool Delete(RiskAssessment riskassessment)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the entity's ID is used. Its other properties play no part in choosing the
                // row.
                string queryString = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "ID", riskassessment.ID);
                connection.Open();
                result = command.ExecuteNonQuery();              
            }
            // Returns false when no row had that ID.
            return (result > 0);
        }

        /// <summary>
        /// Deletes all records from the RiskAssessment table
        /// </summary>
        /// <returns>True if delete is successful, false if it is not.</returns>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // With no WHERE clause, every row in the table is removed.
                string queryString = "DELETE FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, queryString);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // Returns false on a table that was already empty, because zero rows are affected. In
            // that case false does not signal an error.
            return (result > 0);            
        }

        #endregion CUD methods

        #region Helper methods

        /// <summary>
        /// Creates and populates a riskassessment object
        /// </summary>
        /// <param name="reader">An IDataReader object</param>
        /// <returns>An RiskAssessment object</returns>
        private static RiskAssessment ToObject(IDataReader reader)
        {
            // Columns are read by name, so the column order produced by SELECT * does not matter.
            RiskAssessment riskassessment = new RiskAssessment();
            // The key is parsed without a DBNull check, so every row is expected to carry an ID.
            riskassessment.ID = int.Parse(reader[_ID].ToString());
            // A column holding DBNull is skipped, which leaves that property at whatever value a
            // new RiskAssessment gives it.
            if (reader[_AssessmentDate] != System.DBNull.Value)
            {
                // The value goes through its string form and DateTime.Parse, so it is interpreted
                // using the current culture's date format.
                riskassessment.AssessmentDate = System.DateTime.Parse(reader[_AssessmentDate].ToString());
            }
            if (reader[_ProjectID] != System.DBNull.Value)
            {
                // Integer columns go the same way, through ToString and then int.Parse.
                riskassessment.ProjectID = int.Parse(reader[_ProjectID].ToString());
            }
            if (reader[_JobID] != System.DBNull.Value)
            {
                riskassessment.JobID = int.Parse(reader[_JobID].ToString());
            }
            if (reader[_AssetID] != System.DBNull.Value)
            {
                riskassessment.AssetID = int.Parse(reader[_AssetID].ToString());
            }
            if (reader[_AssessorID] != System.DBNull.Value)
            {
                riskassessment.AssessorID = int.Parse(reader[_AssessorID].ToString());
            }
            if (reader[_LikelyRisk] != System.DBNull.Value)
            {
                riskassessment.LikelyRisk = int.Parse(reader[_LikelyRisk].ToString());
            }
            if (reader[_ConsequenceRisk] != System.DBNull.Value)
            {
                riskassessment.ConsequenceRisk = int.Parse(reader[_ConsequenceRisk].ToString());
            }
            if (reader[_RiskScore] != System.DBNull.Value)
            {
                // RiskScore is parsed as a decimal, unlike the integer columns above. A stored
                // 12.5 becomes 12.5m.
                riskassessment.RiskScore = decimal.Parse(reader[_RiskScore].ToString());
            }
            return riskassessment;
        }

        /// <summary>
        /// Translate from BusinessEntities object to 
        /// DataAccessLayerObject
        /// </summary>
        /// <param name="riskassessment">RiskAssessment object</param>
        /// <returns>RiskAssessment object</returns>
        private static RiskAssessment LoadObject(RiskAssessment riskassessment)
        {
            // Returns the same instance unchanged. It is called directly by SelectById and,
            // through LoadObjects, for every entity in a list result.
            return riskassessment;
        }

        /// <summary>
        /// Creates a list of RiskAssessment objects
        /// </summary>
        /// <param name="riskassessments">List of riskassessment objects from Database</param>
        /// <returns>List of riskassessment objects</returns>
        private static List<RiskAssessment> LoadObjects(List<RiskAssessment> riskassessments)
        {
            // A new list is built and returned in the same order as the input. The caller never
            // receives the list that was filled while reading.
            List<RiskAssessment> riskassessmentsDb = new List<RiskAssessment>();
            foreach (RiskAssessment riskassessment in riskassessments)
            {
                riskassessmentsDb.Add(LoadObject(riskassessment));
            }
            return riskassessmentsDb;
        }

        #endregion       
    }
}
