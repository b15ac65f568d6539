/*
 * Maps rows of the ProjectFormulaes table to BusinessEntities.ProjectFormulae objects and back
 * through static methods. The row holds project, activity, formula number, field, operand,
 * parameter, parent and connector values. Each method opens its own DataConnection connection,
 * builds SQL from the column-name fields plus, for filters, enum member names and CheckOperator
 * output, and binds values through AddParameter. Read paths convert rows with ToObject and then
 * route them through LoadObject or LoadObjects, which return the entities unchanged. Insert writes
 * the database-generated key back into the entity, and every write returns true when at least one
 * row was affected.
 */
using System;
using System.Collections.Generic;
using System.Data;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// The DataAccessLayer ProjectFormulae object.
    /// </summary>
    public class ProjectFormulaes : DataAccessObject
    {
        /// <summary>
        /// Every statement and ToObject read these names at call time, so a table or column rename
        /// must be made here to keep the SQL text and reader lookups consistent.
        /// </summary>
        private static string _tableName = "ProjectFormulaes";
        private static string _ID = "ID";
        private static string _ProjectID = "ProjectID";
        private static string _ActivityID = "ActivityID";
        private static string _FormulaNum = "FormulaNum";
        private static string _Field1 = "Field1";
        private static string _Operand = "Operand";
        private static string _Parameter = "Parameter";
        private static string _Parent = "Parent";
        /// <summary>
        /// Connector, like Field1, Operand and Parameter, is handled as text in ToObject, while
        /// ProjectID, ActivityID, FormulaNum and Parent are parsed as integers.
        /// </summary>
        private static string _Connector = "Connector";

        /// <summary>
        /// Select all records from the ProjectFormulaes table.
        /// </summary>
        public static List<BusinessEntities.ProjectFormulae> SelectAll()
        {
            // If the table has no rows the loop never runs and an empty list is returned, not
            // null.
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            // Rows are read inside the using block because the reader needs the open connection,
            // and that connection is disposed at the end of the block.
            using(IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            // The returned list is a new list holding the same entity instances in reader order.
            return LoadObjects(projectformulaes);
        }

        /// <summary>
        /// Select record from the ProjectFormulaes table by ID (Primary Key Check).
        /// </summary>
        /// <param name="id">int</param>
        public static BusinessEntities.ProjectFormulae SelectById(int id)
        {
            // This placeholder is kept only if no row is read. The ID check at the end then
            // decides between returning it and returning null.
            BusinessEntities.ProjectFormulae projectformulae = new BusinessEntities.ProjectFormulae();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    // If more than one row were returned, the last row read would win. Matching on
                    // the key column yields at most one row.
                    projectformulae = ToObject(dataReader);
                }
            }
            // An ID not above zero yields null. For example, SelectById(12) with no matching row
            // returns null, and with a row it returns that row's entity.
            return projectformulae.ID > 0 ? LoadObject(projectformulae) : null;
        }

        /// <summary>
        /// Select records from the ProjectFormulaes table by @fieldName.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectFormulaeFields</param>
        /// <param name="value">object</param>
        public static List<BusinessEntities.ProjectFormulae> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName, object value)
        {
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The ProjectFormulaeFields member name is concatenated as the column name, so
                // member names must match columns. The compared value is bound as the @value
                // parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectformulaes);
        }

        public static List<BusinessEntities.ProjectFormulae> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName, string operatorType, object value)
        {
            // Works like the equality overload, except the text CheckOperator returns for
            // operatorType replaces "=". For example, if it returns "<>", the clause reads WHERE
            // Parent <> @value.
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectformulaes);
        }


        /// <summary>
        /// Select all records from the ProjectFormulaes table sorted by @sortField.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectFormulaeFields</param>
        /// <param name="value">object</param>
        /// <param name="sortField">Constants.ProjectFormulaeFields</param>
        public static List<BusinessEntities.ProjectFormulae> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName, object value,
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields sortField)
        {
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ORDER BY uses sortField's member name with no direction, so rows come back in
                // the database default ascending order.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName +
                             " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectformulaes);
        }

        /// <summary>
        /// Select records from the ProjectFormulaes table by @fieldName using @operatorType with @value and then sort by @sortField.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectFormulaeFields</param>
        /// <param name="operatorType">string</param>
        /// <param name="value">object</param>
        /// <param name="sortField">Constants.ProjectFormulaeFields</param>
        public static List<BusinessEntities.ProjectFormulae> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName, string operatorType,
            object value, NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields sortField)
        {
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // This combines the operator form of the filter with a single ascending sort
                // column.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value" +
                             " ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectformulaes);
        }

        /// <summary>
        /// Select records from the ProjectFormulaes table by @fieldName using an AND filter with @value and @value2 and then sort by @sortField.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectFormulaeFields</param>
        /// <param name="operatorType">string</param>
        /// <param name="value">object</param>
        /// <param name="fieldName2">Constants.ProjectFormulaeFields</param>
        /// <param name="operatorType2">string</param>
        /// <param name="value2">object</param>
        /// <param name="sortField">Constants.ProjectFormulaeFields</param>
        public static List<BusinessEntities.ProjectFormulae> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName, string operatorType,
            object value, NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields fieldName2, string operatorType2,
            object value2, NorlaVio.BusinessEntities.Constants.ProjectFormulaeFields sortField)
        {
            List<BusinessEntities.ProjectFormulae> projectformulaes = new List<BusinessEntities.ProjectFormulae>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions must hold because they are joined with AND, and the result is
                // then sorted by sortField. Each condition gets its own operator check and its own
                // bound value, @value and @value2.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) +
                             " @value AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2" +
                             " ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectformulaes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectformulaes);
        }

        /// <summary>
        /// Insert record into database.
        /// </summary>
        /// <param name="projectformulae">BusinessEntities.ProjectFormulae</param>
        public static bool Insert(ref BusinessEntities.ProjectFormulae projectformulae)
        {
            // The entity is taken by ref. After a successful insert its ID property holds the key
            // the database generated.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list so the database generates it. SCOPE_IDENTITY()
                // returns the identity created by this INSERT in the current scope, and SET copies
                // it into the output parameter @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _ProjectID + ", " + _ActivityID + ", " + _FormulaNum + ", " + _Field1 + ", " + _Operand + ", " + _Parameter + ", " + _Parent + ", " + _Connector + ") VALUES (@ProjectID, @ActivityID, @FormulaNum, @Field1, @Operand, @Parameter, @Parent, @Connector) SET @ID = SCOPE_IDENTITY();";
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ProjectID", projectformulae.ProjectID);
                AddParameter(Command, "ActivityID", projectformulae.ActivityID);
                AddParameter(Command, "FormulaNum", projectformulae.FormulaNum);
                AddParameter(Command, "Field1", projectformulae.Field1);
                AddParameter(Command, "Operand", projectformulae.Operand);
                AddParameter(Command, "Parameter", projectformulae.Parameter);
                AddParameter(Command, "Parent", projectformulae.Parent);
                // Each of the eight data properties is bound under the name used in the VALUES
                // placeholders. A name that differs from its placeholder would leave that
                // placeholder unbound.
                AddParameter(Command, "Connector", projectformulae.Connector);
                // This output parameter starts as null and is typed Int32 so the generated key
                // comes back as an integer.
                AddParameter(Command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read once
                // ExecuteNonQuery has filled it in.
                IDataParameter idParam = (IDataParameter)Command.Parameters["ID"];
                connection.Open();
                result = Command.ExecuteNonQuery();
                // The cast to int needs the output to hold an integer, which it does after a
                // successful insert.
                projectformulae.ID = (int)idParam.Value;
            }
            // A positive affected-row count gives true, and 0 gives false.
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Update record in database.
        /// </summary>
        /// <param name="projectformulae">BusinessEntities.ProjectFormulae</param>
        public static bool Update(BusinessEntities.ProjectFormulae projectformulae)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // All eight data columns are overwritten from the entity, so a property left at
                // its default overwrites the stored value. The row is located by the entity's ID.
                string sql = "UPDATE " + _tableName + " SET " + _ProjectID + "=@ProjectID, " + _ActivityID + "=@ActivityID, " + _FormulaNum + "=@FormulaNum, " + _Field1 + "=@Field1, " + _Operand + "=@Operand, " + _Parameter + "=@Parameter, " + _Parent + "=@Parent, " + _Connector + "=@Connector WHERE " + _ID + "=@ID";
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ID", projectformulae.ID);
                AddParameter(Command, "ProjectID", projectformulae.ProjectID);
                AddParameter(Command, "ActivityID", projectformulae.ActivityID);
                AddParameter(Command, "FormulaNum", projectformulae.FormulaNum);
                AddParameter(Command, "Field1", projectformulae.Field1);
                AddParameter(Command, "Operand", projectformulae.Operand);
                AddParameter(Command, "Parameter", projectformulae.Parameter);
                AddParameter(Command, "Parent", projectformulae.Parent);
                AddParameter(Command, "Connector", projectformulae.Connector);
                connection.Open();
                result = Command.ExecuteNonQuery();
            }
            // Returns false when no row has the entity's ID, because the affected count is then 0.
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Delete record in database.
        /// </summary>
        /// <param name="projectformulae">BusinessEntities.ProjectFormulae</param>
        public static bool Delete(BusinessEntities.ProjectFormulae projectformulae)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the entity's ID selects the row to delete; its other properties are
                // ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ID", projectformulae.ID);
                connection.Open();
                result = Command.ExecuteNonQuery();
            }
            // A positive affected-row count gives true; an ID that matches no row gives false.
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Create object from database record.
        /// </summary>
        /// <param name="reader">IDataReader</param>
        private static BusinessEntities.ProjectFormulae ToObject(IDataReader reader)
        {
            // Builds a fresh entity from the reader's current row, so Read must already have
            // returned true.
            BusinessEntities.ProjectFormulae projectformulae = new BusinessEntities.ProjectFormulae();
            // ID has no DBNull check and is parsed from its string form. A null or non-integer ID
            // therefore throws FormatException or similar instead of yielding a default.
            projectformulae.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is checked against DBNull. When it is null the property keeps
            // the value the entity's constructor set.
            if (reader[_ProjectID] != DBNull.Value)
                projectformulae.ProjectID = int.Parse(reader[_ProjectID].ToString());
            if (reader[_ActivityID] != DBNull.Value)
                projectformulae.ActivityID = int.Parse(reader[_ActivityID].ToString());
            if (reader[_FormulaNum] != DBNull.Value)
                projectformulae.FormulaNum = int.Parse(reader[_FormulaNum].ToString());
            // Field1, Operand, Parameter and Connector are copied as strings via ToString without
            // parsing, so any stored text is accepted.
            if (reader[_Field1] != DBNull.Value)
                projectformulae.Field1 = reader[_Field1].ToString();
            if (reader[_Operand] != DBNull.Value)
                projectformulae.Operand = reader[_Operand].ToString();
            if (reader[_Parameter] != DBNull.Value)
                projectformulae.Parameter = reader[_Parameter].ToString();
            // Parent is parsed as an integer, so a non-numeric value in that column makes
            // int.Parse throw.
            if (reader[_Parent] != DBNull.Value)
                projectformulae.Parent = int.Parse(reader[_Parent].ToString());
            if (reader[_Connector] != DBNull.Value)
                projectformulae.Connector = reader[_Connector].ToString();
            return projectformulae;
        }

        /// <summary>
        /// Load single projectformulae with all of its references.
        /// </summary>
        /// <param name="projectformulae">The BusinessEntities.ProjectFormulae to load.</param>
        private static BusinessEntities.ProjectFormulae LoadObject(BusinessEntities.ProjectFormulae projectformulae)
        {
            // Returns the same instance unchanged. Every select path passes each entity through
            // here, so this is where related data would be attached before an entity leaves the
            // class.
            return projectformulae;
        }

        /// <summary>
        /// Load [number] projectformulaes with all of their references.
        /// </summary>
        /// <param name="projectformulaes">The BusinessEntities.ProjectFormulaes to load.</param>
        private static List<BusinessEntities.ProjectFormulae> LoadObjects(List<BusinessEntities.ProjectFormulae> projectformulaes)
        {
            // Produces one LoadObject result per input entry in the same order, and an empty input
            // gives an empty list.
            List<BusinessEntities.ProjectFormulae> projectformulaesList = new List<BusinessEntities.ProjectFormulae>();
            foreach (BusinessEntities.ProjectFormulae projectformulae in projectformulaes)
            {
                projectformulaesList.Add(LoadObject(projectformulae));
            }
            return projectformulaesList;
        }
    }
}
