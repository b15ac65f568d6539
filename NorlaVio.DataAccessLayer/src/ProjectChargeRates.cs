/*
 * Maps rows of the ProjectChargeRates table to ProjectChargeRate entities and back, using
 * parameterised SQL built from the column-name fields below. Each read opens a connection from
 * DataConnection, turns each row into an entity through ToObject, and passes the results through
 * LoadObjects or LoadObject before returning them. Insert, Update and Delete report success as at
 * least one affected row. The SelectBy overloads build a WHERE clause from an enum member's name,
 * an operator string passed through CheckOperator and one to three bound values, and can
 * optionally join conditions or sort the results. Insert also writes the identity the database
 * generates back onto the caller's entity.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class ProjectChargeRates : DataAccessObject
    {
        /// <summary>
        /// The table and column names are shared by every SQL string and by ToObject's reader
        /// lookups. Insert and Update also spell the matching @ placeholders literally, so renaming
        /// a column means changing both places.
        /// </summary>
        private static string _tableName = "ProjectChargeRates";
        private static string _ID = "ID";
        private static string _ProjectID = "ProjectID";
        private static string _RateName = "RateName";
        private static string _ChargeRate = "ChargeRate";
        private static string _ClientID = "ClientID";
        private static string _LinkedCharge = "LinkedCharge";
        private static string _LinkedQty = "LinkedQty";
        private static string _ChargeGroup = "ChargeGroup";
        private static string _CostCentre = "CostCentre";

		/// <summary>
		/// SelectAll
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectAll()
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			// The using block disposes the connection once reading ends, so every row must be
			// turned into an entity through ToObject inside it, before LoadObjects runs.
			using (IDbConnection cn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					// Each row becomes a new entity. The query has no ORDER BY, so the list
					// follows whatever order the database returns.
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectById
        /// </summary>
        public static NorlaVio.BusinessEntities.ProjectChargeRate SelectById(int id)
        {
            // Starts from a fresh entity so that, when no row matches, the ID check below tests
            // this default object rather than a null reference.
            NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate = new NorlaVio.BusinessEntities.ProjectChargeRate();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows came back, each would overwrite the previous one and only the
                // last row read would be kept.
                while (reader.Read())
                {
                    projectchargerate = ToObject(reader);
                }
            }
            // A positive ID marks a row that was found and read. Otherwise the caller gets null
            // rather than an empty entity.
            if (projectchargerate.ID > 0)
                // RETURN
                return LoadObject(projectchargerate);
            else
                // RETURN
                return null;
        }

        /// <summary>
        /// SelectByRateName
        /// </summary>
        public static NorlaVio.BusinessEntities.ProjectChargeRate SelectByRateName(string rateName)
        {
            // Follows the same single-row pattern as SelectById, keyed on the RateName text
            // instead of the ID.
            NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate = new NorlaVio.BusinessEntities.ProjectChargeRate();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@RateName", _tableName, _RateName);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "RateName", rateName);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // Nothing here stops several rows sharing a rate name. In that case the last one
                // read is returned, and with no ORDER BY, which one that is depends on the
                // database.
                while (reader.Read())
                {
                    projectchargerate = ToObject(reader);
                }
            }
            if (projectchargerate.ID > 0)
                // RETURN
                return LoadObject(projectchargerate);
            else
                // RETURN
                return null;
        }
        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The column is the enum member's name, so each member must spell an existing
				// column, while the value is bound as a parameter. For example, a member named
				// ProjectID with value 7 gives "SELECT * FROM ProjectChargeRates WHERE ProjectID =
				// @value" with @value set to 7.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// CheckOperator supplies the comparison text placed between the column and @value.
				// Everything else matches the equality overload.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The two conditions are joined with a fixed AND, so both must hold. Their values
				// are bound separately as @value1 and @value2.
				string sql = "SELECT * FROM " + _tableName + 
					" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
					fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// joinOperand is inserted as given between the two conditions. Passing OR yields
				// "WHERE A op1 @value1  OR B op2 @value2", and the extra spaces have no effect on
				// the SQL.
				string sql = "SELECT * FROM " + _tableName + 
					" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " +
					fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.ProjectChargeRateFields fieldName3, string operatorType3, object value3)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The three conditions are combined with joinOperand1 and joinOperand2 without
				// added parentheses, so SQL's normal precedence applies. For example, "A AND B OR
				// C" is evaluated as "(A AND B) OR C".
				string sql = "SELECT * FROM " + _tableName + 
					" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " +
					fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " +
					fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				AddParameter(cmd, "@value3", value3);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName, object value, Constants.ProjectChargeRateFields sortField)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// The sort column comes from a second enum member's name. With no direction given,
				// rows come back in the database's default ascending order.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString() + "" ;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}

        /// <summary>
        /// SelectBy
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectChargeRate> SelectBy(Constants.ProjectChargeRateFields fieldName, string operatorType, object value, Constants.ProjectChargeRateFields sortField)
		{
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			using (IDbConnection cn = DataConnection.Connection())
			{
				// Works like the sorted equality overload, but the comparison text comes from
				// CheckOperator.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString() + "" ;
				IDbCommand cmd = DataConnection.Command(cn, sql);
				AddParameter(cmd, "@value", value);
				cn.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					ProjectChargeRates.Add(ToObject(reader));
				}
			}
			// RETURN
			return LoadObjects(ProjectChargeRates);
		}
		/// <summary>
		/// Insert
		/// </summary>
		public static bool Insert(ref NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate)
		{
			// result holds ExecuteNonQuery's count of affected rows and stays 0 if the command
			// never runs.
			int result = 0;
			using (IDbConnection cn = DataConnection.Connection())
			{
				// ID is left out of the column list because the database assigns it.
				// SCOPE_IDENTITY() returns the identity generated by this insert within the same
				// scope, and SET copies it into the @ID output parameter.
				string sql = "INSERT INTO " + _tableName + " (" +
					_ProjectID + ", " +
					_RateName + ", " +
					_ChargeRate + ", " +
					_ClientID + ", " +
					_LinkedCharge + ", " +
					_LinkedQty + ", " +
					_ChargeGroup + ", " +
					_CostCentre + ") VALUES (@ProjectID, @RateName, @ChargeRate, @ClientID, @LinkedCharge, @LinkedQty, @ChargeGroup, @CostCentre) SET @ID = SCOPE_IDENTITY();";


                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ProjectID", projectchargerate.ProjectID);
                AddParameter(cmd, "RateName", projectchargerate.RateName);
                AddParameter(cmd, "ChargeRate", projectchargerate.ChargeRate);
                AddParameter(cmd, "ClientID", projectchargerate.ClientID);
                AddParameter(cmd, "LinkedCharge", projectchargerate.LinkedCharge);
                AddParameter(cmd, "LinkedQty", projectchargerate.LinkedQty);
                AddParameter(cmd, "ChargeGroup", projectchargerate.ChargeGroup);
                AddParameter(cmd, "CostCentre", projectchargerate.CostCentre);

                // The ID parameter is declared as an Int32 output with no input value. A reference
                // to it is kept so its Value can be read after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputId = (IDataParameter)cmd.Parameters["ID"];
				cn.Open();
				// Only the INSERT counts towards the affected-row total, so a successful insert
				// returns 1. After execution, the output value is cast to int and stored as the
				// entity's ID, so the caller's object carries its new key.
				result = cmd.ExecuteNonQuery();
				// LOAD NEW ID
				projectchargerate.ID = (int) outputId.Value;
			}
			return (result > 0);
		}

        /// <summary>
        /// Update
        /// </summary>
        public static bool Update(NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate)
        {
            // result stays 0 unless the update actually executes.
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the entity. A caller should load the
                // full entity first, or any property it never set will replace the stored value
                // with the entity's default.
                string sql = "UPDATE " + _tableName + " SET " +
                    _ProjectID + "=@ProjectID, " +
                    _RateName + "=@RateName, " +
                    _ChargeRate + "=@ChargeRate, " +
                    _ClientID + "=@ClientID, " +
                    _LinkedCharge + "=@LinkedCharge, " +
                    _LinkedQty + "=@LinkedQty, " +
                    _ChargeGroup + "=@ChargeGroup, " +
                    _CostCentre + "=@CostCentre WHERE " +
                    _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", projectchargerate.ID);
                AddParameter(cmd, "ProjectID", projectchargerate.ProjectID);
                AddParameter(cmd, "RateName", projectchargerate.RateName);
                AddParameter(cmd, "ChargeRate", projectchargerate.ChargeRate);
                AddParameter(cmd, "ClientID", projectchargerate.ClientID);
                AddParameter(cmd, "LinkedCharge", projectchargerate.LinkedCharge);
                AddParameter(cmd, "LinkedQty", projectchargerate.LinkedQty);
                AddParameter(cmd, "ChargeGroup", projectchargerate.ChargeGroup);
                AddParameter(cmd, "CostCentre", projectchargerate.CostCentre);
                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns true when a row with the entity's ID existed. An ID that matches no row
            // updates nothing and returns false.
            return (result > 0);
        }

        /// <summary>
        /// Delete
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate)
        {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Only the entity's ID is used to choose the row; all other properties are
                // ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", projectchargerate.ID);
                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row had that ID, for example for an entity that was never
            // inserted.
            return (result > 0);
        }

        /// <summary>
        /// ToObject
        /// </summary>
        private static NorlaVio.BusinessEntities.ProjectChargeRate ToObject(IDataReader reader)
		{
			// Columns holding NULL are skipped, so those properties keep the new entity's own
			// defaults.
			NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate = new NorlaVio.BusinessEntities.ProjectChargeRate();
			// ID is read without a NULL check, so every row must carry one. Values are converted
			// through their string form; for example, a stored 42 becomes "42" and then the int
			// 42.
			projectchargerate.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ProjectID] != System.DBNull.Value)
			{
				projectchargerate.ProjectID = int.Parse(reader[_ProjectID].ToString());
			}
			if (reader[_RateName] != System.DBNull.Value)
			{
				projectchargerate.RateName = reader[_RateName].ToString();
			}
			if (reader[_ChargeRate] != System.DBNull.Value)
			{
				// ChargeRate is the only non-integer column and is parsed as a decimal from its
				// text form.
				projectchargerate.ChargeRate = decimal.Parse(reader[_ChargeRate].ToString());
			}
			if (reader[_ClientID] != System.DBNull.Value)
			{
				projectchargerate.ClientID = int.Parse(reader[_ClientID].ToString());
			}
			if (reader[_LinkedCharge] != System.DBNull.Value)
			{
				projectchargerate.LinkedCharge = int.Parse(reader[_LinkedCharge].ToString());
			}
			if (reader[_LinkedQty] != System.DBNull.Value)
			{
				projectchargerate.LinkedQty = int.Parse(reader[_LinkedQty].ToString());
			}
			if (reader[_ChargeGroup] != System.DBNull.Value)
			{
				projectchargerate.ChargeGroup = int.Parse(reader[_ChargeGroup].ToString());
			}
			if (reader[_CostCentre] != System.DBNull.Value)
			{
				projectchargerate.CostCentre = int.Parse(reader[_CostCentre].ToString());
			}
			// RETURN
			return projectchargerate;
		}

		/// <summary>
		/// LoadObject
		/// </summary>
		private static NorlaVio.BusinessEntities.ProjectChargeRate LoadObject(NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate)
		{
			// Identity step: returns the same instance unchanged. Every select routes its results
			// through here.
			// RETURN
			return projectchargerate;
		}

		/// <summary>
		/// LoadObjects
		/// </summary>
		private static List<NorlaVio.BusinessEntities.ProjectChargeRate> LoadObjects(List<NorlaVio.BusinessEntities.ProjectChargeRate> projectchargerates)
		{
			// Builds a new list rather than returning the input. Order is preserved, and an empty
			// input gives an empty list.
			List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = new List<NorlaVio.BusinessEntities.ProjectChargeRate>();
			foreach (NorlaVio.BusinessEntities.ProjectChargeRate projectchargerate in projectchargerates)
			{
				// ADD
				ProjectChargeRates.Add(LoadObject(projectchargerate));
			}
			// RETURN
			return ProjectChargeRates;
		}
	}
}
