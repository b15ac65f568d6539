/*
 * Maps rows of the Departments table to Department objects and back through the ADO.NET interfaces
 * that DataConnection supplies. Each public method opens its own connection in a using block,
 * builds SQL text from the static column-name fields, binds values through AddParameter, and
 * executes. Read methods turn each row into an object with ToObject, then pass the results through
 * LoadObjects or LoadObject before returning. Write methods report success as an affected-row
 * count above zero, and Insert writes the generated key back into the caller's object through its
 * ref parameter.
 */
using System;
using System.Collections.Generic;
using System.Data;
using DotNetHelpers.UltimateImageResizer;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class Departments : DataAccessObject
    {

        #region variables

        /// <summary>
        /// These names are used both to build every SQL string and as keys into the data reader in
        /// ToObject, so they must match the real table and column names.
        /// </summary>
        private static string _tableName = "Departments";
        private static string _ID = "ID";
        private static string _Name = "Name";
        private static string _Email = "Email";

        #endregion

        #region CRUD Methods

        /// <summary>
        /// Returns every row in whatever order the database yields them, or an empty list when the
        /// table has no rows.
        /// </summary>
        public static List<Department> SelectAll()
        {
            List<Department> departments = new List<Department>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName;
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                // Rows must be read before the using block ends, because disposing the connection
                // closes it and leaves the reader unusable.
                while (reader.Read())
                {
                    departments.Add(ToObject(reader));
                }
            }

            return LoadObjects(departments);
        }

        /// <summary>
        /// Returns null when no row matches. This relies on a newly created Department keeping an
        /// ID at or below zero when the loop never runs. If several rows matched, the loop would
        /// keep the last one read.
        /// </summary>
        public static Department SelectById(int id)
        {
            Department department = new Department();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);

                AddParameter(selectCommand, "ID", id);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    department = ToObject(reader);
                }
            }

            if (department.ID > 0)
            {
                return LoadObject(department);
            }

            return null;
        }

        public static List<Department> SelectBy(Constants.DepartmentFields fieldName, object value)
        {
            List<Department> departments = new List<Department>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);

                AddParameter(selectCommand, "@value", value);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    departments.Add(ToObject(reader));
                }
            }

            return LoadObjects(departments);
        }

        public static List<Department> SelectBy(Constants.DepartmentFields fieldName, string operatorType, object value)
        {
            List<Department> departments = new List<Department>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);

                AddParameter(selectCommand, "@value", value);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    departments.Add(ToObject(reader));
                }
            }

            return LoadObjects(departments);
        }

        /// <summary>
        /// The sort column follows the same enum-name rule. With no direction given, ORDER BY sorts
        /// ascending.
        /// </summary>
        public static List<Department> SelectBy(Constants.DepartmentFields fieldName, object value, Constants.DepartmentFields sortField)
        {
            List<Department> departments = new List<Department>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);

                AddParameter(selectCommand, "@value", value);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    departments.Add(ToObject(reader));
                }
            }


            return LoadObjects(departments);
        }

        public static List<Department> SelectBy(Constants.DepartmentFields fieldName, string operatorType, object value, Constants.DepartmentFields sortField)
        {
            List<Department> departments = new List<Department>();

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand selectCommand = DataConnection.Command(connection, commandText);

                AddParameter(selectCommand, "@value", value);
                connection.Open();

                IDataReader reader = selectCommand.ExecuteReader();
                while (reader.Read())
                {
                    departments.Add(ToObject(reader));
                }
            }

            return LoadObjects(departments);
        }

        public static bool Insert(ref Department department)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = "INSERT INTO " + _tableName + " (" + _Name + ", " + _Email + ") VALUES (@Name, @Email) SET @ID = SCOPE_IDENTITY();";
                IDbCommand insertCommand = DataConnection.Command(connection, commandText);

                AddParameter(insertCommand, "Name", department.Name);
                AddParameter(insertCommand, "Email", department.Email);

                // The ID parameter is declared Int32 and marked as output, so the cast below
                // expects an int once the statement has run.
                AddParameter(insertCommand, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter object is kept so its Value can be read after ExecuteNonQuery
                // fills it in.
                IDataParameter id = (IDataParameter)insertCommand.Parameters["ID"];

                connection.Open();
                rowsAffected = insertCommand.ExecuteNonQuery();
                // The caller's Department gets its new key here, which is why the parameter is
                // passed by ref.
                department.ID = (int)id.Value;
            }

            return rowsAffected > 0;
        }

        /// <summary>
        /// Overwrites both Name and Email on the row whose ID matches. Returns false when no row
        /// has that ID.
        /// </summary>
        public static bool Update(Department department)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {

                string commandText = "UPDATE " + _tableName + " SET " + _Email + "=@Email, " + _Name + "=@Name WHERE " + _ID + "=@ID";
                IDbCommand updateCommand = DataConnection.Command(connection, commandText);

                AddParameter(updateCommand, "ID", department.ID);
                AddParameter(updateCommand, "Name", department.Name);
                AddParameter(updateCommand, "Email", department.Email);

                connection.Open();
                rowsAffected = updateCommand.ExecuteNonQuery();
            }

            return rowsAffected > 0;
        }

        /// <summary>
        /// Only the ID is used to find the row; the other fields of the passed object are ignored.
        /// </summary>
        public static bool Delete(Department department)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand deleteCommand = DataConnection.Command(connection, commandText);

                AddParameter(deleteCommand, "ID", department.ID);

                connection.Open();
                rowsAffected = deleteCommand.ExecuteNonQuery();
            }

            return rowsAffected > 0;
        }

        #endregion

        #region private methods

        /// <summary>
        /// Builds a Department from the reader's current row, so the reader must already be
        /// positioned on a row.
        /// </summary>
        private static Department ToObject(IDataReader reader)
        {
            Department department = new Department();

            // Converting through ToString before int.Parse accepts any integer column type whose
            // value fits in an int.
            department.ID = int.Parse(reader[_ID].ToString());

            // A NULL Name or Email leaves that property at whatever value a new Department gives
            // it.
            if (reader[_Name] != DBNull.Value) { department.Name = reader[_Name].ToString(); }
            if (reader[_Email] != DBNull.Value) { department.Email = reader[_Email].ToString(); }
            
            return department;
        }

        /// <summary>
        /// Returns the same instance unchanged. Every read method passes its results through here
        /// before returning them.
        /// </summary>
        private static Department LoadObject(Department department)
        {
            return department;
        }

        /// <summary>
        /// Produces a new list with the same count and order, with each element passed through
        /// LoadObject.
        /// </summary>
        private static List<Department> LoadObjects(List<Department> departments)
        {
            List<Department> loadedObjects = new List<Department>();

            foreach (Department d in departments)
            {
                loadedObjects.Add(LoadObject(d));
            }

            return loadedObjects;
        }

        #endregion
    }
}
