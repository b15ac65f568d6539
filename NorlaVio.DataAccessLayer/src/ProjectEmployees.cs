/*
 * Maps rows of the ProjectEmployees table, each pairing a ProjectID with an EmpID under its own
 * row ID, to ProjectEmployee entities and back. Reads open a connection from DataConnection,
 * convert each row through ToObject, and pass the results through LoadObjects or LoadObject.
 * Writes report success when at least one row is affected. The SelectBy overloads build a WHERE
 * clause from enum member names and CheckOperator operators with bound values, offering one
 * two-condition form joined by AND plus sorted forms. Insert writes the generated identity back
 * onto the caller's entity.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class ProjectEmployees : DataAccessObject
    {
        private static string _tableName = "ProjectEmployees";
        private static string _ID = "ID";
        private static string _ProjectID = "ProjectID";
        private static string _EmpID = "EmpID";

        /// <summary>
        /// SelectAll
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectAll()
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			// The connection is disposed when the using block ends, so all rows are read and
			// converted inside it.
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					// The query has no ORDER BY, so the list follows whatever order the database
					// returns.
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

        /// <summary>
        /// SelectById
        /// </summary>
        public static NorlaVio.BusinessEntities.ProjectEmployee SelectById(int id)
        {
            // Starts from a fresh entity so the ID test below has an object to check when no row
            // is found.
            NorlaVio.BusinessEntities.ProjectEmployee projectemployee = new NorlaVio.BusinessEntities.ProjectEmployee();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // If several rows came back, each would overwrite the previous one and only
                    // the last row read would be kept.
                    projectemployee = ToObject(reader);
                }
            }
            // A positive ID means a row was read. Otherwise the caller gets null rather than an
            // empty entity.
            if (projectemployee.ID > 0)
                // RETURN
                return LoadObject(projectemployee);
            else
                // RETURN
                return null;
        }

				/// <summary>
		/// SelectBy
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectBy(Constants.ProjectEmployeeFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The column name is the enum member's name, and the value is bound as @value. For
				// example, a member named EmpID with value 12 yields "SELECT * FROM
				// ProjectEmployees WHERE EmpID = @value".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

		/// <summary>
		/// SelectBy
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// CheckOperator supplies the comparison text between the column and @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

		/// <summary>
		/// SelectBy
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value, Constants.ProjectEmployeeFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The two conditions are always joined with AND, and their values are bound as
				// @value and @value2.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				AddParameter(cmd, "@value2", value2);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

		/// <summary>
		/// SelectBy
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectBy(Constants.ProjectEmployeeFields fieldName, object value, Constants.ProjectEmployeeFields sortField)
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The sort column comes from another enum member's name. With no direction given,
				// rows come back in ascending order.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString() + "" ;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

		/// <summary>
		/// SelectBy
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectEmployee> SelectBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value, Constants.ProjectEmployeeFields sortField)
		{
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString() + "" ;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectEmployees.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectEmployees);
		}

		/// <summary>
		/// Insert
		/// </summary>
		public static bool Insert(ref NorlaVio.BusinessEntities.ProjectEmployee projectemployee)
		{
			int result = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				// ID is left out of the column list because the database assigns it.
				// SCOPE_IDENTITY() returns the identity from this insert's scope, and SET copies
				// it into the @ID output parameter.
				string sql = "INSERT INTO " + _tableName + " (" +
					_ProjectID + ", " +
					_EmpID + ") VALUES (@ProjectID, @EmpID) SET @ID = SCOPE_IDENTITY();";


                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ProjectID", projectemployee.ProjectID);
                AddParameter(cmd, "EmpID", projectemployee.EmpID);

                // The ID parameter is declared as an Int32 output with no input value. A reference
                // to it is kept so its Value can be read after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputId = (IDataParameter)cmd.Parameters["ID"];
				cn.Open();
				// A successful insert affects one row. After execution, the output value is cast
				// to int and stored on the caller's entity as its new ID.
				result = cmd.ExecuteNonQuery();
				// LOAD NEW ID
				projectemployee.ID = (int) outputId.Value;
			}
			return (result > 0);
		}

		/// <summary>
		/// Update
		/// </summary>
		public static bool Update(NorlaVio.BusinessEntities.ProjectEmployee projectemployee)
		{
			int result = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				// Both data columns are overwritten from the entity, so moving an employee to
				// another project means changing ProjectID on an entity loaded with its existing
				// ID and EmpID.
				string sql = "UPDATE " + _tableName + " SET " +
					_ProjectID + "=@ProjectID, " +
					_EmpID + "=@EmpID WHERE " +
					_ID + "=@ID";  
				IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", projectemployee.ID);
                AddParameter(cmd, "ProjectID", projectemployee.ProjectID);
                AddParameter(cmd, "EmpID", projectemployee.EmpID);
                cn.Open();
				result = cmd.ExecuteNonQuery();
			}
			// Returns false when no row with that ID existed.
			return (result > 0);
		}

		/// <summary>
		/// Delete
		/// </summary>
		public static bool Delete(NorlaVio.BusinessEntities.ProjectEmployee projectemployee)
		{
			int result = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				// Only the entity's ID chooses the row to delete.
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", projectemployee.ID);
                cn.Open();
				result = cmd.ExecuteNonQuery();		
			}
			return (result > 0);
		}

		/// <summary>
		/// ToObject
		/// </summary>
		private static NorlaVio.BusinessEntities.ProjectEmployee ToObject(IDataReader reader)
		{
			// Columns holding NULL are skipped, so those properties keep the entity's defaults.
			NorlaVio.BusinessEntities.ProjectEmployee projectemployee = new NorlaVio.BusinessEntities.ProjectEmployee();
			// ID has no NULL check, so every row must have one. Each value goes through its string
			// form before int.Parse; for example, a stored 5 becomes "5" and then the int 5.
			projectemployee.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ProjectID] != System.DBNull.Value)
			{
				projectemployee.ProjectID = int.Parse(reader[_ProjectID].ToString());
			}
			if (reader[_EmpID] != System.DBNull.Value)
			{
				projectemployee.EmpID = int.Parse(reader[_EmpID].ToString());
			}
			// RETURN
			return projectemployee;
		}

		/// <summary>
		/// LoadObject
		/// </summary>
		private static NorlaVio.BusinessEntities.ProjectEmployee LoadObject(NorlaVio.BusinessEntities.ProjectEmployee projectemployee)
		{
			// Identity step that returns the same instance; kept as a single hook that every
			// select passes through.
			// RETURN
			return projectemployee;
		}

		/// <summary>
		/// LoadObjects
		/// </summary>
		private static List<NorlaVio.BusinessEntities.ProjectEmployee> LoadObjects(List<NorlaVio.BusinessEntities.ProjectEmployee> projectemployees)
		{
			// Builds a new list rather than returning the input. Order is preserved, and an empty
			// input gives an empty list.
			List<NorlaVio.BusinessEntities.ProjectEmployee> ProjectEmployees = new List<NorlaVio.BusinessEntities.ProjectEmployee>();
			foreach (NorlaVio.BusinessEntities.ProjectEmployee projectemployee in projectemployees)
			{
				// ADD
				ProjectEmployees.Add(LoadObject(projectemployee));
			}
			// RETURN
			return ProjectEmployees;
		}
	}
}
