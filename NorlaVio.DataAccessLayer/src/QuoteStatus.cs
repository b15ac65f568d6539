/*
 * Maps rows of the QuoteStatus table to and from BusinessEntities.QuoteStatus objects with
 * hand-built SQL and the base class helpers AddParameter and CheckOperator. Every method opens its
 * own connection from DataConnection inside a using block, so each call runs in its own connection
 * with no state kept between calls. Read methods turn each row into an entity with ToObject and
 * pass the results through LoadObject or LoadObjects before returning. Write methods bind entity
 * properties as parameters and report success as at least one affected row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.DataAccessLayer
{
	public class QuoteStatus : DataAccessObject
	{
		#region Static Members

		/// <summary>
		/// Column and table names are used both to build SQL text and to look values up in the
		/// reader, so renaming one changes both the queries and the row mapping.
		/// </summary>
		private static string _tableName = "QuoteStatus";

		private static string _ID = "ID";
		private static string _StatusCode = "StatusCode";
		private static string _Description = "Description";
		private static string _IsActive = "IsActive";
		private static string _OpenQuotesList = "OpenQuotesList";
		private static string _BackColor1 = "BackColor1";
		private static string _BackColor2 = "BackColor2";
		private static string _ForeColor = "ForeColor";
		private static string _Font = "Font";
		private static string _FontStyle = "FontStyle";

			
		public static List<BusinessEntities.QuoteStatus> SelectAll()
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				// Selects every column so that ToObject can find all ten named columns in each
				// row.
				string sqlSelect = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}
		
		/// <summary>
		/// Returns the matching status, or null when the resulting ID is not positive.
		/// </summary>
		public static BusinessEntities.QuoteStatus SelectById(int id)
		{
			// Starts from a fresh entity so that t is never null, even when no row matches.
			NorlaVio.BusinessEntities.QuoteStatus t = new NorlaVio.BusinessEntities.QuoteStatus();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				string sqlSelect = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "ID", id);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				// ID is expected to be unique, but if several rows came back the last one read
				// would win.
				while(reader.Read())
				{
					t = ToObject(reader); 
				}
			}

            // If no row matched, t is still the freshly built entity, so an ID of zero or below is
            // treated as not found and yields null.
            if (t.ID > 0) 
            {
                return LoadObject(t); 
            }
            
            return null;
		}

		
		/// <summary>
		/// Matches one column for equality against a bound value.
		/// </summary>
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName, object value)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    // The enum member's name is written straight into the SQL as the column name, so
			    // each QuoteStatusFields name must match a column of the table.
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}

		/// <summary>
		/// Same as the equality form, but the comparison text comes from operatorType after it
		/// passes through CheckOperator.
		/// </summary>
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName, string operatorType, object value)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}
		
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}

		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName2, string operatorType2, object value2)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    // The extra spaces around joinOperand are harmless in SQL.
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}
		
		/// <summary>
		/// Three conditions joined left to right by joinOperand1 and joinOperand2 with no added
		/// parentheses, so SQL's own precedence applies; AND binds tighter than OR when both are
		/// mixed.
		/// </summary>
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName3, string operatorType3, object value3)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				AddParameter(command, "@value3", value3);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}

		/// <summary>
		/// Equality filter plus ORDER BY on sortField with no direction given, which SQL treats as
		/// ascending.
		/// </summary>
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName, object value, NorlaVio.BusinessEntities.Constants.QuoteStatusFields sortField )
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
			    string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}
		
		/// <summary>
		/// Same as the operator form, with results ordered ascending by sortField.
		/// </summary>
		public static List<BusinessEntities.QuoteStatus> SelectBy( NorlaVio.BusinessEntities.Constants.QuoteStatusFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.QuoteStatusFields sortField )
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tList = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				
				connection.Open();
				
				IDataReader reader = command.ExecuteReader(); 
				
				while(reader.Read())
				{
					tList.Add(ToObject(reader)); 
				}
			}
			
			return LoadObjects(tList);
		}
		
		/// <summary>
		/// Inserts every column except ID, then copies the identity the database assigns back into
		/// quotestatus.ID.
		/// </summary>
		public static bool Insert(ref BusinessEntities.QuoteStatus quotestatus	)
        {
            int result = 0;
            
			using(IDbConnection connection = DataConnection.Connection())
            {
				// SCOPE_IDENTITY() returns the identity created by this INSERT in the same scope,
				// and SET stores it in the output parameter @ID.
				string sqlInsert = "INSERT INTO " + _tableName + " (" +  _StatusCode + ", " +  _Description + ", " +  _IsActive + ", " +  _OpenQuotesList + ", " +  _BackColor1 + ", " +  _BackColor2 + ", " +  _ForeColor + ", " +  _Font + ", " +  _FontStyle + ") VALUES (@StatusCode, @Description, @IsActive, @OpenQuotesList, @BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle) SET @ID = SCOPE_IDENTITY();";
				IDbCommand command = DataConnection.Command(connection, sqlInsert);
				AddParameter(command, "StatusCode", quotestatus.StatusCode);
				AddParameter(command, "Description", quotestatus.Description);
				AddParameter(command, "IsActive", quotestatus.IsActive);
				AddParameter(command, "OpenQuotesList", quotestatus.OpenQuotesList);
				AddParameter(command, "BackColor1", quotestatus.BackColor1);
				AddParameter(command, "BackColor2", quotestatus.BackColor2);
				AddParameter(command, "ForeColor", quotestatus.ForeColor);
				AddParameter(command, "Font", quotestatus.Font);
				AddParameter(command, "FontStyle", quotestatus.FontStyle);
                // The ID parameter is declared as an Int32 output so the database can write the
                // new identity into it.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is fetched by name here so its Value can be read after the command
                // runs.
                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
               
                connection.Open();
                
                result = command.ExecuteNonQuery();

                // The output value is only filled in after ExecuteNonQuery, so this read must come
                // after it.
                quotestatus.ID = (int)idParameter.Value;
            }

            // ExecuteNonQuery returns the number of affected rows, so a successful single insert
            // gives 1 and true.
            return result > 0;
		}
		
		
		/// <summary>
		/// Overwrites all nine non-key columns of the row whose ID equals quotestatus.ID; returns
		/// false when no row has that ID.
		/// </summary>
		public static bool Update(BusinessEntities.QuoteStatus quotestatus)
		{
			int result = 0;
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				string sqlUpdate = "UPDATE " + _tableName + " SET " + _StatusCode + "=@StatusCode, " + _Description + "=@Description, " + _IsActive + "=@IsActive, " + _OpenQuotesList + "=@OpenQuotesList, " + _BackColor1 + "=@BackColor1, " + _BackColor2 + "=@BackColor2, " + _ForeColor + "=@ForeColor, " + _Font + "=@Font, " + _FontStyle + "=@FontStyle WHERE " + _ID + "=@ID";
				IDbCommand command = DataConnection.Command(connection, sqlUpdate);
				AddParameter(command, "ID", quotestatus.ID);
				AddParameter(command, "StatusCode", quotestatus.StatusCode);
				AddParameter(command, "Description", quotestatus.Description);
				AddParameter(command, "IsActive", quotestatus.IsActive);
				AddParameter(command, "OpenQuotesList", quotestatus.OpenQuotesList);
				AddParameter(command, "BackColor1", quotestatus.BackColor1);
				AddParameter(command, "BackColor2", quotestatus.BackColor2);
				AddParameter(command, "ForeColor", quotestatus.ForeColor);
				AddParameter(command, "Font", quotestatus.Font);
				AddParameter(command, "FontStyle", quotestatus.FontStyle);
				
				connection.Open();
				
				result = command.ExecuteNonQuery();
			}
			
			return result > 0;
		}
		
		
		/// <summary>
		/// Only quotestatus.ID is used; the other properties play no part in choosing the row.
		/// </summary>
		public static bool Delete(BusinessEntities.QuoteStatus quotestatus)
		{
			int result = 0;
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				string sqlDelete = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sqlDelete);

				AddParameter(command, "ID", quotestatus.ID);

				connection.Open();
		
				result = command.ExecuteNonQuery();
			}
			
			return result > 0;

		}
		
		/// <summary>
		/// Removes every row; returns false when the table was already empty, since zero rows are
		/// affected.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;
			
			using(IDbConnection connection = DataConnection.Connection())
			{
				string sqlDelete = "DELETE FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sqlDelete);

				connection.Open();
		
				result = command.ExecuteNonQuery();
			}
			
			return result > 0;

		}
		
        /// <summary>
        /// Builds one entity from the reader's current row; columns holding DBNull are skipped, so
        /// those properties keep whatever value the new entity starts with.
        /// </summary>
        private static NorlaVio.BusinessEntities.QuoteStatus ToObject(IDataReader reader) 
        {
			NorlaVio.BusinessEntities.QuoteStatus tObject = new NorlaVio.BusinessEntities.QuoteStatus();
			
            // ID is read through its text and Int32.Parse, so a DBNull or non-numeric ID would
            // throw rather than be skipped.
            tObject.ID = Int32.Parse(reader[_ID].ToString()); 
            if (reader[_StatusCode] != DBNull.Value)
            {
            	 tObject.StatusCode = reader[_StatusCode].ToString(); 
            }
            if (reader[_Description] != DBNull.Value)
            {
            	 tObject.Description = reader[_Description].ToString(); 
            }
            if (reader[_IsActive] != DBNull.Value)
            {
            	 // bool.Parse accepts the text "True" or "False", which is what a bool value gives
            	 // from ToString.
            	 tObject.IsActive = bool.Parse(reader[_IsActive].ToString()); 
            }
            if (reader[_OpenQuotesList] != DBNull.Value)
            {
            	 tObject.OpenQuotesList = bool.Parse(reader[_OpenQuotesList].ToString()); 
            }
            if (reader[_BackColor1] != DBNull.Value)
            {
            	 tObject.BackColor1 = reader[_BackColor1].ToString(); 
            }
            if (reader[_BackColor2] != DBNull.Value)
            {
            	 tObject.BackColor2 = reader[_BackColor2].ToString(); 
            }
            if (reader[_ForeColor] != DBNull.Value)
            {
            	 tObject.ForeColor = reader[_ForeColor].ToString(); 
            }
            if (reader[_Font] != DBNull.Value)
            {
            	 tObject.Font = reader[_Font].ToString(); 
            }
            if (reader[_FontStyle] != DBNull.Value)
            {
            	 tObject.FontStyle = reader[_FontStyle].ToString(); 
            }

            return tObject;
		}
		

#endregion

#region User Defined Methods
		/// <summary>
		/// Returns the same instance unchanged; every read path passes through here, so per-entity
		/// loading added here applies to all of them.
		/// </summary>
		private static NorlaVio.BusinessEntities.QuoteStatus LoadObject(NorlaVio.BusinessEntities.QuoteStatus quotestatus)
		{
			return quotestatus;
		}

		/// <summary>
		/// Builds a new list holding the same entity instances, each passed through LoadObject; an
		/// empty input gives an empty list.
		/// </summary>
		private static List<NorlaVio.BusinessEntities.QuoteStatus> LoadObjects(List<NorlaVio.BusinessEntities.QuoteStatus> quotestatuss)
		{
			List<NorlaVio.BusinessEntities.QuoteStatus> tObjects = new List<NorlaVio.BusinessEntities.QuoteStatus>();
			
            foreach (NorlaVio.BusinessEntities.QuoteStatus tObject in quotestatuss)
			{
				tObjects.Add(LoadObject(tObject));	
			}
			
			return tObjects;
		}
		#endregion
	}
}
