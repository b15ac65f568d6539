/*
 * Maps rows of the RosterTemplate table to RosterTemplate entities and back, using static ADO.NET
 * calls. Each public method opens its own connection from DataConnection and builds SQL from the
 * table and column name fields. It binds values as parameters and runs the command inside a using
 * block that disposes the connection. Reads pass every row through ToObject and then through
 * LoadObjects or LoadObject before returning. Insert, Update and Delete report success when at
 * least one row was affected.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// All members declared here are static, so callers invoke them on the class itself.
	/// </summary>
	public class RosterTemplates: DataAccessObject
	{
	#region 'TABLE INFORMATION'-------------------------------------------------
		//TABLE NAME
		private static string _tableName = "RosterTemplate";
		//COLUMNS
		private static string _ID = "ID";
		/// <summary>
		/// Column names are spliced into SQL text and also used as reader keys in ToObject, so each
		/// must match the database column exactly.
		/// </summary>
		private static string _RosterName = "RosterName";
		private static string _Duration = "Duration";
	#endregion
		
	#region 'SELECT' FUNCTIONS--------------------------------------------------
		//BY TABLE RosterTemplate
		public static List<RosterTemplate> SelectAll()
		{
			List<RosterTemplate> lst = new List<RosterTemplate>();
			//IT SELECTS ALL THE RosterTemplates
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// With SELECT *, ToObject reads columns by name, so the column order in the table
				// does not matter.
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();
				
				while (rdr.Read())
				{
					lst.Add(ToObject(rdr));
				}
			}
			// An empty table gives an empty list rather than null.
			return LoadObjects(lst);
		}
		
		public static RosterTemplate SelectById(int id)
		{
			RosterTemplate rostertemplate = new RosterTemplate();
			
			using(IDbConnection cnn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID",_tableName,_ID);
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"ID",id);
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();

				while (rdr.Read())
				{
					// If more than one row matched, each read overwrites the previous object, so
					// the last row wins.
					rostertemplate = ToObject(rdr);
				}
			}
			// The ID check decides the result: a row with an ID above zero is returned, otherwise
			// null. Null also covers the case where no row was read and the object created before
			// the query is left as it is.
			if (rostertemplate.ID > 0)
			{
				return LoadObject(rostertemplate);    
			}
			return null;
		}
	
		public static List<RosterTemplate> SelectBy(Constants.RosterTemplateFields fieldName, object value)
		{
			List<RosterTemplate> lst = new List<RosterTemplate>();
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// The enum member's name becomes the column name in the SQL text, and only the
				// value is bound as @value. For example, a member named after a column compares
				// that column to value with =.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"@value",value);
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();
				
				while (rdr.Read())
				{
					lst.Add(ToObject(rdr));
				}
			}
			return LoadObjects(lst);
		}
		
		public static List<RosterTemplate> SelectBy(Constants.RosterTemplateFields fieldName, string operatorType, object value)
		{
			List<RosterTemplate> lst = new List<RosterTemplate>();
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// operatorType passes through CheckOperator before being spliced in. The
				// comparison, for example >, then joins the column and @value as in WHERE column >
				// @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"@value",value);
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();
				
				while (rdr.Read())
				{
					lst.Add(ToObject(rdr));
				}
			}
			return LoadObjects(lst);
		}
		
		public static List<RosterTemplate> SelectBy(Constants.RosterTemplateFields fieldName, object value, Constants.RosterTemplateFields sortField)
		{
			List<RosterTemplate> lst = new List<RosterTemplate>();
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// No direction is given, so SQL sorts by sortField in ascending order.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value " + "ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"@value",value);
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();
				
				while (rdr.Read())
				{
					lst.Add(ToObject(rdr));
				}
			}
			return LoadObjects(lst);
		}
		
		public static List<RosterTemplate> SelectBy(Constants.RosterTemplateFields fieldName, string operatorType, object value, Constants.RosterTemplateFields sortField)
		{
			List<RosterTemplate> lst = new List<RosterTemplate>();
			using(IDbConnection cnn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"@value",value);
				cnn.Open();
				IDataReader rdr = cmd.ExecuteReader();
				
				while (rdr.Read())
				{
					lst.Add(ToObject(rdr));
				}
			}
			return LoadObjects(lst);
		}
		
	#endregion

	#region 'INSERT' FUNCTIONS--------------------------------------------------
		//BY TABLE RosterTemplate
		public static bool Insert(ref RosterTemplate rostertemplate)
		{
			
			int rowsAdded = 0;
			
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// The INSERT and the identity read run as one batch. SCOPE_IDENTITY returns the
				// identity produced in this scope, which SQL Server hands back through the output
				// parameter @ID.
				string sql = "INSERT INTO " + _tableName + " (" + _RosterName + ", " + _Duration + ") VALUES (@RosterName, @Duration) SET @ID = SCOPE_IDENTITY();";
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"RosterName",rostertemplate.RosterName);
				AddParameter(cmd,"Duration",rostertemplate.Duration);
				AddParameter(cmd,"ID",null,DbType.Int32,ParameterDirection.Output);
				// The output parameter is fetched back from the command's collection by name so
				// its value can be read after execution.
				IDataParameter param = ((IDataParameter)cmd.Parameters["ID"]);
				cnn.Open();
				rowsAdded = cmd.ExecuteNonQuery();
				// The new key is written onto the caller's object, so after a successful call the
				// entity carries its database ID. The cast expects the parameter to come back
				// holding an int.
				rostertemplate.ID = (int)param.Value;
			}

			// ExecuteNonQuery counts the inserted row, so true means a row was added.
			return rowsAdded > 0;
		}

	#endregion

	#region 'UPDATE' FUNCTIONS--------------------------------------------------
		//BY TABLE RosterTemplate
		public static bool Update(RosterTemplate rostertemplate)
		{
			int rowsAffected = 0;
			
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// The row is matched only by ID, and both other columns are overwritten, so the
				// entity's current property values replace the stored ones.
				string sql = "UPDATE " + _tableName + " SET " + _RosterName + "=@RosterName, " + _Duration + "=@Duration WHERE " + _ID + "=@ID" ; 
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"ID",rostertemplate.ID);
				AddParameter(cmd,"RosterName",rostertemplate.RosterName);
				AddParameter(cmd,"Duration",rostertemplate.Duration);
				cnn.Open();
				rowsAffected = cmd.ExecuteNonQuery();
			}

			// Returns false when no row has that ID.
			return rowsAffected > 0;
		}
		
		
	#endregion

	#region 'DELETE' FUNCTIONS--------------------------------------------------
		//BY TABLE RosterTemplate
		public static bool Delete(RosterTemplate rostertemplate)
		{
			int rowsAffected = 0;
			
			using(IDbConnection cnn = DataConnection.Connection())
			{
				// Only ID is used, and the entity's other properties play no part.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
				IDbCommand cmd = DataConnection.Command(cnn,sql);
				AddParameter(cmd,"ID",rostertemplate.ID); 
				cnn.Open();
				rowsAffected = cmd.ExecuteNonQuery();
			}

			return rowsAffected > 0;
		}

	#endregion

	#region 'TOOBJECT' AND 'TOLIST' FUNCTIONS-----------------------------------
		
	#region 'TO OBJECT' FUNCTIONS-----------------------------------------------
		//BY TABLE RosterTemplate
		private static RosterTemplate ToObject(IDataReader reader)
		{
			RosterTemplate rostertemplate = new RosterTemplate();

			// ID is read through its string form and parsed, so any column type whose text is an
			// integer works.
			rostertemplate.ID = Int32.Parse(reader[_ID].ToString());
			
			// Nullable columns are checked against DBNull. When a column is null, the property
			// keeps whatever value a new RosterTemplate holds.
			if (reader[_RosterName] != DBNull.Value)
				rostertemplate.RosterName = reader[_RosterName].ToString();
			if (reader[_Duration] != DBNull.Value)
				rostertemplate.Duration = Int32.Parse(reader[_Duration].ToString());

			return rostertemplate;
		}

		#region 'LOAD' FUNCTIONS----------------------------------------------------
		
		private static RosterTemplate LoadObject(RosterTemplate rostertemplate)
		{
			// Returns its argument unchanged, and every read passes through it before reaching
			// callers.
			return rostertemplate;
		}
		
		private static List<RosterTemplate> LoadObjects(List<RosterTemplate> rostertemplates)
		{
			// Builds a new list rather than returning the input, applying LoadObject to each item
			// in order.
			List<RosterTemplate> lst = new List<RosterTemplate>();
			foreach(RosterTemplate rostertemplate in rostertemplates)
			{
				lst.Add(LoadObject(rostertemplate));
			}
			return lst;
		}
		#endregion

	#endregion

	#endregion
	}
}
