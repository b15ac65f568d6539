/*
 * Reads and writes rows of the EmployeeAllowances table as EmployeeAllowance entities through
 * static methods. Each method opens its own connection, issues one parameterised statement and
 * lets the using block close the connection. Selects map rows through ToObject and then pass them
 * through LoadObjects or LoadObject. Insert, Update and Delete return whether any row changed, and
 * Insert also hands back the generated key. Unlike Drillings, there is no overload that filters on
 * two fields at once.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static and the class holds no state of its own. AddParameter is inherited
    /// from DataAccessObject.
    /// </summary>
    public class EmployeeAllowances : NorlaVio.DataAccessLayer.DataAccessObject
    {
        /// <summary>
        /// These names are used both to build SQL and as reader keys, so each must match a column
        /// of the EmployeeAllowances table.
        /// </summary>
        private static string _tableName = "EmployeeAllowances";
        private static string _ID = "ID";
        private static string _EmpID = "EmpID";
        private static string _AllowanceID = "AllowanceID";
        private static string _AllowanceValue = "AllowanceValue";
        #region Select Methods
        /// <summary>
        /// Returns every row, unfiltered and unordered, as a new list. The list is empty rather
        /// than null when the table has no rows.
        /// </summary>
        public static List<EmployeeAllowance> SelectAll()
        {
            var employeeallowances = new List<EmployeeAllowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                var reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                   employeeallowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(employeeallowances);
        }

        /// <summary>
        /// Binds the key as the ID parameter. If the query somehow returned more than one row, the
        /// last row read would win.
        /// </summary>
        public static EmployeeAllowance SelectById(int id)
        {
            var employeeallowance = new EmployeeAllowance();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    employeeallowance = ToObject(reader);
                }
            }
            // A positive ID means a row was found. Anything else, including a stored ID of zero,
            // returns null.
            if (employeeallowance.ID > 0)
            {
                return LoadObject(employeeallowance);
            }
            return null;
        }

        public static List<EmployeeAllowance> SelectBy(Constants.EmployeeAllowanceFields fieldName, object value)
        {
            var employeeallowances = new List<EmployeeAllowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);               
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   employeeallowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(employeeallowances);
        }
        /// <summary>
        /// CheckOperator normalises and validates operatorType before any SQL is sent. An unknown
        /// operator throws ArgumentException, and no connection is opened.
        /// </summary>
        public static List<EmployeeAllowance> SelectBy(Constants.EmployeeAllowanceFields fieldName, string operatorType, object value)
        {
            var employeeallowances = new List<EmployeeAllowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);              
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   employeeallowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(employeeallowances);
        }
        /// <summary>
        /// Sorting is by the given enum column in the database's default ascending order.
        /// </summary>
        public static List<EmployeeAllowance> SelectBy(Constants.EmployeeAllowanceFields fieldName, object value, Constants.EmployeeAllowanceFields sortField)
        {
            var employeeallowances = new List<EmployeeAllowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);               
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   employeeallowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(employeeallowances);
        }
        /// <summary>
        /// Combines operator validation with the enum-based ORDER BY.
        /// </summary>
        public static List<EmployeeAllowance> SelectBy(Constants.EmployeeAllowanceFields fieldName, string operatorType, object value, Constants.EmployeeAllowanceFields sortField)
        {
            var employeeallowances = new List<EmployeeAllowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);                      
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   employeeallowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(employeeallowances);
        }
        #endregion
        #region [ CRUD Operations ]
        public static bool Insert(ref EmployeeAllowance employeeallowance)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The database assigns ID, and SCOPE_IDENTITY() returns the value created by this
                // INSERT through the @ID output parameter.
                var sql = "INSERT INTO " + _tableName + " (" + _EmpID + ", " + _AllowanceID + ", " + _AllowanceValue + ") VALUES (@EmpID, @AllowanceID, @AllowanceValue) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "EmpID", employeeallowance.EmpID);
                AddParameter(cmd, "AllowanceID", employeeallowance.AllowanceID);
                AddParameter(cmd, "AllowanceValue", employeeallowance.AllowanceValue);
                // Handle the return parameter
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Held so the generated key can be read once the command has run.
                var output = (IDataParameter)cmd.Parameters["ID"];                

                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
				// The output value exists only after ExecuteNonQuery, so this assignment has to
				// follow it.
				employeeallowance.ID = (int)output.Value;                
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Replaces EmpID, AllowanceID and AllowanceValue on the row matching the entity's ID. It
        /// returns false when that ID is not present.
        /// </summary>
        public static bool Update(EmployeeAllowance employeeallowance)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "UPDATE " + _tableName + " SET " + _EmpID + "=@EmpID, " + _AllowanceID + "=@AllowanceID, " + _AllowanceValue + "=@AllowanceValue WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", employeeallowance.ID);
                AddParameter(cmd, "EmpID", employeeallowance.EmpID);
                AddParameter(cmd, "AllowanceID", employeeallowance.AllowanceID);
                AddParameter(cmd, "AllowanceValue", employeeallowance.AllowanceValue);                
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Deletes by ID alone and reports false when nothing matched.
        /// </summary>
        public static bool Delete(EmployeeAllowance employeeallowance)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", employeeallowance.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        #endregion
        #region [ Helper Methods ]
        /// <summary>
        /// ID is parsed directly from the row, and the other three columns are set only when they
        /// are not DBNull. For example, an AllowanceValue of 15.75 is turned into the string
        /// "15.75" and then parsed as a decimal under the current culture.
        /// </summary>
        private static EmployeeAllowance ToObject(IDataReader reader)
        {
            var employeeallowance = new EmployeeAllowance();
            employeeallowance.ID = int.Parse(reader[_ID].ToString());
                       
            if (reader[_EmpID] != DBNull.Value)
                employeeallowance.EmpID = int.Parse(reader[_EmpID].ToString());
            if (reader[_AllowanceID] != DBNull.Value)
                employeeallowance.AllowanceID = int.Parse(reader[_AllowanceID].ToString());
            if (reader[_AllowanceValue] != DBNull.Value)
                employeeallowance.AllowanceValue = decimal.Parse(reader[_AllowanceValue].ToString());
            
            return employeeallowance;   
        }
        /// <summary>
        /// Passes the entity through unchanged; both SelectById and LoadObjects route results here.
        /// </summary>
        private static EmployeeAllowance LoadObject(EmployeeAllowance employeeallowance)
        {
            return employeeallowance;
        }
        /// <summary>
        /// Builds a fresh list holding the same entities in the same order.
        /// </summary>
        private static List<EmployeeAllowance> LoadObjects(List<EmployeeAllowance> employeeallowances)
        {
            var objects = new List<EmployeeAllowance>();
            foreach (EmployeeAllowance employeeallowance in employeeallowances)
            {
                objects.Add(LoadObject(employeeallowance));
            }
            return objects;
        }
        /// <summary>
        /// Accepts only the listed comparisons, after trimming and upper-casing, and returns the
        /// normalised text. For example, "&lt;= " becomes "&lt;=", while null or an empty string
        /// throws.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            var allowed = new[] { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
            var op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            if (Array.IndexOf(allowed, op) < 0)
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");
            return op;
        }
        #endregion
    }
}
