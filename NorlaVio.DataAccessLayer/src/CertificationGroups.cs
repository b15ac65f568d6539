/*
 * Reads and writes the CertificationGroup table, whose rows hold only an ID and a Description, as
 * CertificationGroup entities. Each static method opens its own connection from DataConnection
 * inside a using block, composes SQL from the static name fields, binds values through the
 * inherited AddParameter and executes one command. Filter overloads build WHERE clauses from
 * CertificationGroupFields names and the operators returned by the inherited CheckOperator. Rows
 * pass through ToObject and then LoadObject or LoadObjects on the way out. Insert, Update, Delete
 * and DeleteAll return whether any row was affected.
 */
using System;
using System.Collections.Generic;
using System.Data;



using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;



namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// All members are static, so the empty constructor only satisfies code that creates an
	/// instance.
	/// </summary>
	public class CertificationGroups : DataAccessObject
	{
		public CertificationGroups()
		{

		}

		/// <summary>
		/// Names used to compose every statement below; renaming a column means changing its string
		/// here and nothing else in this class.
		/// </summary>
		static string _tableName = "CertificationGroup";
		static string _ID = "ID";
		static string _Description = "Description";

		/// <summary>
		/// Builds the full list inside the using block; a table with no rows returns an empty list.
		/// </summary>
		public static List<CertificationGroup> SelectAll()
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName;
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}

		
		/// <summary>
		/// Keeps the last row read for the given id, and returns null unless that entity's ID is
		/// positive; if no row matches, the entity constructed above is the one tested.
		/// </summary>
		public static CertificationGroup SelectById(int id)
		{
		
		    CertificationGroup certificationgroup = new CertificationGroup() ;
			
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID",_tableName,_ID);
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"ID",id);
				
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					certificationgroup = ToObject(reader);
				}
			}
			if(certificationgroup.ID > 0)
			{
				return LoadObject(certificationgroup);
			}
			else
			{
				return null;
			}
		}

		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName, object value)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value",value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}

		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName,string operatorType, object value)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value",value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}
		


		/// <summary>
		/// Both conditions must hold, since they are always joined by AND.
		/// </summary>
		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName1, string operatorType1, object value1, CertificationGroupFields fieldName2, string operatorType2, object value2)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();

			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + 
				" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
				 fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2" ;
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value1",value1);
				AddParameter(command,"@value2",value2);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}

		/// <summary>
		/// The caller's joinOperand links the two conditions as written, for example "OR" to accept
		/// rows that satisfy either one.
		/// </summary>
		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName1, string operatorType1, object value1, string joinOperand, CertificationGroupFields fieldName2, string operatorType2, object value2)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();

			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + 
				" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " 
				+ joinOperand + " "
				+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2" ;
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value1",value1);
				AddParameter(command,"@value2",value2);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}

		/// <summary>
		/// With mixed joins, SQL evaluates AND before OR, so "AND" then "OR" means (condition1 AND
		/// condition2) OR condition3.
		/// </summary>
		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName1, string operatorType1, object value1, string joinOperand1, CertificationGroupFields fieldName2, string operatorType2, object value2, string joinOperand2, CertificationGroupFields fieldName3, string operatorType3, object value3)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();

			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + 
				" WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " 
				+ joinOperand1 + " "
				+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " 
				+ joinOperand2 + " "
				+ fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3" ;
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value1",value1);
				AddParameter(command,"@value2",value2);
				AddParameter(command,"@value3",value3);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}

		/// <summary>
		/// Filters on equality and orders the rows by the sortField column, ascending by default.
		/// </summary>
		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName, object value, CertificationGroupFields sortField)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value",value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}
		
		/// <summary>
		/// Same ordering as above, with the comparison taken from CheckOperator.
		/// </summary>
		public static List<CertificationGroup> SelectBy(CertificationGroupFields fieldName,string operatorType, object value, CertificationGroupFields sortField)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"@value",value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}
			return LoadObjects(list);
		}
        
		/// <summary>
		/// Inserts only Description and stores the key that SQL Server generated into the caller's
		/// entity through the ref argument. The output parameter is declared as Int32 so its Value
		/// can be cast to int once the command has run.
		/// </summary>
		public static bool Insert(ref CertificationGroup certificationgroup)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) " + "SET @ID = SCOPE_IDENTITY();";
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"Description",certificationgroup.Description);
				AddParameter(command,"ID",null,DbType.Int32,ParameterDirection.Output);
				IDataParameter parm = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
				// Reading Value is only meaningful after ExecuteNonQuery; the statement's SET
				// fills @ID in the same round trip as the INSERT.
				certificationgroup.ID = (int)parm.Value;
			}
			// The INSERT contributes one affected row, so a successful insert returns true.
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Rewrites the Description of the row keyed by the entity's ID; false when that ID has no
		/// row.
		/// </summary>
		public static bool Update(CertificationGroup certificationgroup)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = "UPDATE " + _tableName + " SET " + _Description + "=@Description" + " WHERE " + _ID + "=@ID";
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
							
				AddParameter(command,"ID",certificationgroup.ID);
				AddParameter(command,"Description",certificationgroup.Description);
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Deletes by ID only; a false result means nothing was removed.
		/// </summary>
		public static bool Delete(CertificationGroup certificationgroup)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"ID",certificationgroup.ID);
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}
	
			return (rowsAffected > 0);
		}
		
		/// <summary>
		/// Empties the table; it returns false when the table had no rows to delete.
		/// </summary>
		public static bool DeleteAll()
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = "DELETE FROM " + _tableName ;
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
			
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}
	
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Turns the current row into an entity. ID must be non-null and parse as int, while a NULL
		/// Description leaves the property at its constructor default.
		/// </summary>
		private static CertificationGroup ToObject(IDataReader reader)
		{
			CertificationGroup certificationgroup = new CertificationGroup();
			certificationgroup.ID = int.Parse(reader[_ID].ToString());	
			
			if(reader[_Description] != System.DBNull.Value)
			{
				certificationgroup.Description = reader[_Description].ToString();
			}
					
			return certificationgroup;
		}
		
		/// <summary>
		/// Identity pass-through shared by SelectById and LoadObjects.
		/// </summary>
		private static CertificationGroup LoadObject(CertificationGroup certificationgroup) {
			return certificationgroup;
		}

		/// <summary>
		/// Returns a new list with the same entities in the same order, each passed through
		/// LoadObject.
		/// </summary>
		private static List<CertificationGroup> LoadObjects(List<CertificationGroup> certificationgroups)
		{
			List<CertificationGroup> list = new List<CertificationGroup>();
			foreach (CertificationGroup certificationgroup in certificationgroups)
			{
				list.Add(LoadObject(certificationgroup));
			}
			return list;
		}
	}
}
