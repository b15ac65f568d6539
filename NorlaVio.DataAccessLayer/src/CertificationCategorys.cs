/*
 * Maps rows of the CertificationCategory table to CertificationCategory entities and back through
 * the IDbConnection and IDbCommand interfaces. Connections and commands come from DataConnection,
 * and AddParameter and CheckOperator come from the inherited DataAccessObject. Every public method
 * is static, opens its own connection inside a using block, builds SQL text from the static name
 * fields, binds values as parameters and runs one command. Read methods turn each row into an
 * entity with ToObject and return it through LoadObject or LoadObjects. Write methods report
 * success as rowsAffected > 0.
 */
using System;
using System.Collections.Generic;
using System.Data;



using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;



namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Instances carry no state of their own; callers use the static members directly.
	/// </summary>
	public class CertificationCategorys : DataAccessObject
	{
		public CertificationCategorys()
		{

		}

		/// <summary>
		/// Table and column names spliced into the SQL strings; they must match the reader lookups
		/// in ToObject and the column lists in Insert and Update.
		/// </summary>
		static string _tableName = "CertificationCategory";
		static string _ID = "ID";
		static string _Description = "Description";
		static string _CertificationType = "CertificationType";
		static string _SerialChange = "SerialChange";

		/// <summary>
		/// Returns every row as a new entity; an empty table yields an empty list, not null. The
		/// rows are read before the using block ends, because the reader needs the open connection.
		/// </summary>
		public static List<CertificationCategory> SelectAll()
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
			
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
		/// Returns the matching row, or null when the ID test fails. Each pass of the loop
		/// overwrites the variable, so if several rows matched, the last one read would win. When
		/// no row is read, the test checks the ID of the entity constructed above.
		/// </summary>
		public static CertificationCategory SelectById(int id)
		{
		
		    CertificationCategory certificationcategory = new CertificationCategory() ;
			
			using (IDbConnection  connection = DataConnection.Connection()){
				string sqlText = string.Format("SELECT * FROM {0} WHERE {1}=@ID",_tableName,_ID);
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"ID",id);
				
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while(reader.Read())
				{
					certificationcategory = ToObject(reader);
				}
			}
			if(certificationcategory.ID > 0)
			{
				return LoadObject(certificationcategory);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// ToString on the enum gives the member's name, which becomes the column in the WHERE
		/// clause, so each CertificationCategoryFields member must be spelled exactly like its
		/// column; only the value travels as a parameter.
		/// </summary>
		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName, object value)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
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

		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName,string operatorType, object value)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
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
		


		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName1, string operatorType1, object value1, CertificationCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();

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
		/// joinOperand is written verbatim between the two conditions, so passing "OR" returns rows
		/// matching either condition instead of both.
		/// </summary>
		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, CertificationCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();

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
		/// The two joins follow SQL precedence, where AND binds tighter than OR: joinOperand1 "OR"
		/// with joinOperand2 "AND" means condition1 OR (condition2 AND condition3).
		/// </summary>
		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, CertificationCategoryFields fieldName2, string operatorType2, object value2, string joinOperand2, CertificationCategoryFields fieldName3, string operatorType3, object value3)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();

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
		/// Equality filter, with rows ordered by the column named by sortField; ORDER BY without a
		/// direction sorts ascending.
		/// </summary>
		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName, object value, CertificationCategoryFields sortField)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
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
		/// Combines the CheckOperator comparison with the ORDER BY of the previous overload.
		/// </summary>
		public static List<CertificationCategory> SelectBy(CertificationCategoryFields fieldName,string operatorType, object value, CertificationCategoryFields sortField)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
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
		/// Inserts the three non-key columns and writes the generated key back into the caller's
		/// entity, which is why the argument is passed by ref. ID is left out of the column list,
		/// so the table must generate it.
		/// </summary>
		public static bool Insert(ref CertificationCategory certificationcategory)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				// SCOPE_IDENTITY() is SQL Server's last identity value from the current scope, so
				// identities created by triggers in other scopes do not reach @ID.
				string sqlText = "INSERT INTO " + _tableName + " (" + _Description + ", " + _CertificationType + ", " + _SerialChange + ") VALUES (@Description, @CertificationType, @SerialChange) " + "SET @ID = SCOPE_IDENTITY();";
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"Description",certificationcategory.Description);
				AddParameter(command,"CertificationType",certificationcategory.CertificationType);
				AddParameter(command,"SerialChange",certificationcategory.SerialChange);
				AddParameter(command,"ID",null,DbType.Int32,ParameterDirection.Output);
				// The parameter is captured before execution so that its Value can be read once
				// ExecuteNonQuery has filled the output.
				IDataParameter parm = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
				// Must come after ExecuteNonQuery. Before execution the output parameter holds
				// null, and unboxing null to int throws.
				certificationcategory.ID = (int)parm.Value;
			}
			// The count comes from the INSERT alone because SET affects no rows, so one inserted
			// row gives 1 and true.
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Overwrites all three non-key columns of the row whose ID equals the entity's ID. It
		/// returns false when no such row exists, for example for an entity that was never
		/// inserted.
		/// </summary>
		public static bool Update(CertificationCategory certificationcategory)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _CertificationType + "=@CertificationType, " + _SerialChange + "=@SerialChange" + " WHERE " + _ID + "=@ID";
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
							
				AddParameter(command,"ID",certificationcategory.ID);
				AddParameter(command,"Description",certificationcategory.Description);
				AddParameter(command,"CertificationType",certificationcategory.CertificationType);
				AddParameter(command,"SerialChange",certificationcategory.SerialChange);
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}
			return (rowsAffected > 0);
		}

		/// <summary>
		/// Only the entity's ID is used and its other properties are ignored; false means no row
		/// had that ID.
		/// </summary>
		public static bool Delete(CertificationCategory certificationcategory)
		{
			int rowsAffected = 0;
		
			using (IDbConnection connection = DataConnection.Connection()){
				string sqlText = string.Format("DELETE FROM {0} WHERE {1}=@ID",_tableName,_ID);
		
				IDbCommand command = DataConnection.Command(connection,sqlText);
				AddParameter(command,"ID",certificationcategory.ID);
				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}
	
			return (rowsAffected > 0);
		}
		
		/// <summary>
		/// Removes every row; on an already empty table zero rows are affected, so it returns false
		/// even though nothing failed.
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
		/// Builds an entity from the reader's current row. ID is parsed from its string form with
		/// no DBNull check, so that column must hold a value. A NULL in any of the other three
		/// columns leaves that property at its constructor default.
		/// </summary>
		private static CertificationCategory ToObject(IDataReader reader)
		{
			CertificationCategory certificationcategory = new CertificationCategory();
			certificationcategory.ID = int.Parse(reader[_ID].ToString());	
			
			if(reader[_Description] != System.DBNull.Value)
			{
				certificationcategory.Description = reader[_Description].ToString();
			}
			
			if(reader[_CertificationType] != System.DBNull.Value)
			{
				certificationcategory.CertificationType = int.Parse(reader[_CertificationType].ToString());
			}
			
			if(reader[_SerialChange] != System.DBNull.Value)
			{
				// bool.Parse accepts only "True" or "False", ignoring case and surrounding
				// whitespace, which is what a boolean column value's ToString produces.
				certificationcategory.SerialChange = bool.Parse(reader[_SerialChange].ToString());
			}
					
			return certificationcategory;
		}
		
		/// <summary>
		/// Returns its argument unchanged; SelectById and LoadObjects both route their results
		/// through it.
		/// </summary>
		private static CertificationCategory LoadObject(CertificationCategory certificationcategory) {
			return certificationcategory;
		}

		/// <summary>
		/// Copies the entities into a new list through LoadObject and keeps their order; an empty
		/// input gives an empty list.
		/// </summary>
		private static List<CertificationCategory> LoadObjects(List<CertificationCategory> certificationcategorys)
		{
			List<CertificationCategory> list = new List<CertificationCategory>();
			foreach (CertificationCategory certificationcategory in certificationcategorys)
			{
				list.Add(LoadObject(certificationcategory));
			}
			return list;
		}
	}
}
