/*
 * Maps rows of the ProjectEquipment table to BusinessEntities.ProjectEquipment objects and back
 * through static methods. Each method opens its own connection from DataConnection, builds SQL
 * text from the column-name fields and binds values through AddParameter. Every read path turns
 * reader rows into entities with ToObject, then passes them through LoadObject or LoadObjects
 * before returning. LoadObject returns its argument unchanged, so that step only copies the list.
 * Insert, Update and Delete return true when the statement reports at least one affected row, and
 * Insert also writes the generated key back into the entity.
 */
using System;
using System.Collections.Generic;
using System.Data;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// The DataAccessLayer ProjectEquipment object.
    /// </summary>
    public class ProjectEquipments : DataAccessObject
    {
        /// <summary>
        /// The table name is used in every statement. The three column names below are shared by
        /// the SQL text and by the reader lookups in ToObject, so a renamed column only needs
        /// changing here.
        /// </summary>
        private static readonly string _tableName = "ProjectEquipment";
        private static readonly string _ID = "ID";
        private static readonly string _ProjectID = "ProjectID";
        private static readonly string _EquipID = "EquipID";

        /// <summary>
        /// Select all records from the ProjectEquipment table.
        /// </summary>
        public static List<BusinessEntities.ProjectEquipment> SelectAll()
        {
            // If the table has no rows the loop never runs and an empty list is returned, not
            // null.
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
            // All rows are read inside the using block because the reader depends on the open
            // connection, and that connection is disposed when the block ends.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            // LoadObjects returns a new list that holds the same entity instances in reader order.
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Select record from the ProjectEquipment table by ID (Primary Key Check).
        /// </summary>
        /// <param name="id">int</param>
        public static BusinessEntities.ProjectEquipment SelectById(int id)
        {
            // This placeholder is returned only if a row replaces it. If no row matches, the loop
            // body never runs and the ID check at the end decides the result.
            BusinessEntities.ProjectEquipment projectequipment = new BusinessEntities.ProjectEquipment();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                // If more than one row were returned, each would overwrite the previous one and
                // the last row read would win. Matching on the key column yields at most one row
                // per ID.
                while (dataReader.Read())
                {
                    projectequipment = ToObject(dataReader);
                }
            }
            // A placeholder or row whose ID is not above zero yields null rather than an object.
            // For example, id 7 with no matching row gives null, while id 7 with a row gives that
            // row's entity.
            return projectequipment.ID > 0 ? LoadObject(projectequipment) : null;
        }

        /// <summary>
        /// Select records from the ProjectEquipment table by @fieldName.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectEquipmentFields</param>
        /// <param name="value">object</param>
        public static List<BusinessEntities.ProjectEquipment> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName, object value)
        {
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum value is concatenated, which uses its member name, so each
                // ProjectEquipmentFields member name must equal a column name. Only the compared
                // value travels as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                // The parameter name carries the @ prefix to match the @value placeholder in the
                // SQL text.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Select records from the ProjectEquipment table by @fieldName using @operatorType with @value.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectEquipmentFields</param>
        /// <param name="operatorType">string</param>
        /// <param name="value">object</param>
        public static List<BusinessEntities.ProjectEquipment> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Whatever text CheckOperator returns for operatorType goes verbatim between the
                // column and @value. For example, if it returns ">", the clause reads WHERE
                // ProjectID > @value.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) +
                             " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Select records from the ProjectEquipment table by @fieldName using an AND filter with @value and @value2.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectEquipmentFields</param>
        /// <param name="operatorType">string</param>
        /// <param name="value">object</param>
        /// <param name="fieldName2">Constants.ProjectEquipmentFields</param>
        /// <param name="operatorType2">string</param>
        /// <param name="value2">object</param>
        public static List<BusinessEntities.ProjectEquipment> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName, string operatorType,
            object value, NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName2, string operatorType2,
            object value2)
        {
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions are joined with AND, so a row must satisfy both. Each condition
                // gets its own operator check and its own bound value, @value and @value2.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) +
                             " @value AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Select all records from the ProjectEquipment table sorted by @sortField.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectEquipmentFields</param>
        /// <param name="value">object</param>
        /// <param name="sortField">Constants.ProjectEquipmentFields</param>
        public static List<BusinessEntities.ProjectEquipment> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName, object value,
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields sortField)
        {
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ORDER BY uses the enum member name of sortField with no direction, so the
                // database default ascending order applies.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName +
                             " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader dataReader = command.ExecuteReader();
                while (dataReader.Read())
                {
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Select records from the ProjectEquipment table by @fieldName using @operatorType with @value and then sort by @sortField.
        /// </summary>
        /// <param name="fieldName">Constants.ProjectEquipmentFields</param>
        /// <param name="operatorType">string</param>
        /// <param name="value">object</param>
        /// <param name="sortField">Constants.ProjectEquipmentFields</param>
        public static List<BusinessEntities.ProjectEquipment> SelectBy(
            NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields fieldName, string operatorType,
            object value, NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields sortField)
        {
            List<BusinessEntities.ProjectEquipment> projectequipments = new List<BusinessEntities.ProjectEquipment>();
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
                    projectequipments.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(projectequipments);
        }

        /// <summary>
        /// Insert record into database.
        /// </summary>
        /// <param name="projectequipment">BusinessEntities.ProjectEquipment</param>
        public static bool Insert(ref BusinessEntities.ProjectEquipment projectequipment)
        {
            // The entity is taken by ref. On success its ID property receives the key the database
            // generated.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The ID column is left out of the column list so the database generates it.
                // SCOPE_IDENTITY() returns the identity created by this INSERT in the current
                // scope, and SET copies it into the output parameter @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _ProjectID + ", " + _EquipID + ") VALUES (@ProjectID, @EquipID) SET @ID = SCOPE_IDENTITY();";
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ProjectID", projectequipment.ProjectID);
                AddParameter(Command, "EquipID", projectequipment.EquipID);
                // This output parameter starts as null and is typed Int32 so the identity value
                // comes back as an integer.
                AddParameter(Command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read after
                // ExecuteNonQuery fills it in.
                IDataParameter idParam = (IDataParameter)Command.Parameters["ID"];
                connection.Open();
                result = Command.ExecuteNonQuery();
                // The cast to int needs the output parameter to hold an integer, which it does
                // after a successful insert.
                projectequipment.ID = (int)idParam.Value;
            }
            // ExecuteNonQuery's affected-row count is reduced to a flag: 1 or more gives true, 0
            // gives false.
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Update record in database.
        /// </summary>
        /// <param name="projectequipment">BusinessEntities.ProjectEquipment</param>
        public static bool Update(BusinessEntities.ProjectEquipment projectequipment)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both data columns are overwritten from the entity, and the row is found by the
                // entity's ID. If that ID matches no row, nothing changes and the method returns
                // false.
                string sql = "UPDATE " + _tableName + " SET " + _ProjectID + "=@ProjectID, " + _EquipID + "=@EquipID WHERE " + _ID + "=@ID";
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ID", projectequipment.ID);
                AddParameter(Command, "ProjectID", projectequipment.ProjectID);
                AddParameter(Command, "EquipID", projectequipment.EquipID);
                connection.Open();
                result = Command.ExecuteNonQuery();
            }
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Delete record in database.
        /// </summary>
        /// <param name="projectequipment">BusinessEntities.ProjectEquipment</param>
        public static bool Delete(BusinessEntities.ProjectEquipment projectequipment)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the entity's ID is used to pick the row; its other properties are ignored.
                // Returns false when no row has that ID.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, sql);
                AddParameter(Command, "ID", projectequipment.ID);
                connection.Open();
                result = Command.ExecuteNonQuery();
            }
            return (result > 0 ? true : false);
        }

        /// <summary>
        /// Create object from database record.
        /// </summary>
        /// <param name="reader">IDataReader</param>
        private static BusinessEntities.ProjectEquipment ToObject(IDataReader reader)
        {
            // Builds a fresh entity from the reader's current row, so the caller must have called
            // Read and got true first.
            BusinessEntities.ProjectEquipment projectequipment = new BusinessEntities.ProjectEquipment();
            // ID is read without a DBNull check and goes through ToString and int.Parse. A null or
            // non-integer ID column therefore throws instead of yielding a default.
            projectequipment.ID = int.Parse(reader[_ID].ToString());
            // A DBNull column is skipped, which leaves the property at the value the entity's
            // constructor gave it.
            if (reader[_ProjectID] != DBNull.Value)
                projectequipment.ProjectID = int.Parse(reader[_ProjectID].ToString());
            if (reader[_EquipID] != DBNull.Value)
                projectequipment.EquipID = int.Parse(reader[_EquipID].ToString());
            return projectequipment;
        }

        /// <summary>
        /// Load single projectequipment with all of its references.
        /// </summary>
        /// <param name="projectequipment">The BusinessEntities.ProjectEquipment to load.</param>
        private static BusinessEntities.ProjectEquipment LoadObject(BusinessEntities.ProjectEquipment projectequipment)
        {
            // Returns the same instance unchanged. Every select path passes each entity through
            // here, directly or via LoadObjects, so this is where related data would be attached
            // before an entity leaves the class.
            return projectequipment;
        }

        /// <summary>
        /// Load [number] projectequipments with all of their references.
        /// </summary>
        /// <param name="projectequipments">The BusinessEntities.ProjectEquipments to load.</param>
        private static List<BusinessEntities.ProjectEquipment> LoadObjects(List<BusinessEntities.ProjectEquipment> projectequipments)
        {
            // Produces one LoadObject result per input entry in the same order. An empty input
            // gives an empty list.
            List<BusinessEntities.ProjectEquipment> projectequipmentsList = new List<BusinessEntities.ProjectEquipment>();
            foreach (BusinessEntities.ProjectEquipment projectequipment in projectequipments)
            {
                projectequipmentsList.Add(LoadObject(projectequipment));
            }
            return projectequipmentsList;
        }
    }
}
