using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Static data-access methods for the CCDetails table, which holds customers' stored payment
	/// card records. The type has the same name as the business entity, so the entity is always
	/// written with its full BusinessEntities prefix.
	/// </summary>
	public class CCDetails : DataAccessObject
	{
		
		#region Private variables

		/// <summary>
		/// These names go straight into the SQL text and must match the columns of the CCDetails
		/// table.
		/// </summary>
		private static string _tableName = "CCDetails";
		private static string _ID = "ID";
		private static string _CustomerID = "CustomerID";
		private static string _CCType = "CCType";
		private static string _CCName = "CCName";
		private static string _CCNumber = "CCNumber";
		private static string _CCExpiry = "CCExpiry";
		private static string _CCRefNum = "CCRefNum";
		
		#endregion

		#region Public Methods

		/// <summary>
		/// To Get All CCDetails
		/// </summary>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectAll()
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())	
			{
				string query = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(conn, query);
				
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
		    // Returns an empty list when the table has no rows.
		    return CCDetails.LoadObjects(ccdetailss);
		}
		
		/// <summary>
		/// To Get Specific CCDetails By Id
		/// </summary>
		/// <param name="int ID"></param>
		/// <returns>BusinessEntities.CCDetails</returns>
		public static BusinessEntities.CCDetails SelectById(int id)
        { 
			// A new entity keeps its default ID, so ID > 0 below is what marks a row as found.
			BusinessEntities.CCDetails ccdetails = new BusinessEntities.CCDetails();
			using (IDbConnection conn = DataConnection.Connection())	
			{
				string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "ID", id);
				conn.Open();	
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetails = CCDetails.ToObject(reader);
				}
			}
			
            // Returns null when no row matched, or when the stored ID is not positive.
            if (ccdetails.ID > 0)
            {
                return LoadObject(ccdetails);
            }
            else
            {
                return null;
            }
		}
		
		/// <summary>
		/// To Get Specific CCDetails By Field Name and Field Value
		/// </summary>
		/// <param name="CCDetailsFields fieldName"></param>
		/// <param name="object value"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName, object value)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The CCDetailsFields member name becomes the column name, so each enum member
				// must match a column exactly.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}
        
        
        /// <summary>
		/// To Get Specific CCDetails By Field Name, Operator Type and Field Value
		/// </summary>
		/// <param name="CCDetailsFields fieldName"></param>
		/// <param name="string OperatorType"></param>
		/// <param name="object value"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName, string operatorType, object value)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The operator string is inserted into the SQL as written. Only the value travels
				// as a parameter.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}

		/// <summary>
		/// To Get Specific CCDetails By Field Name,Operator Type and Field Value and Field Name,Operator Type and Field Value
		/// </summary>
		/// <param name="CCDetailsFields fieldName1"></param>
		/// <param name="string OperatorType1"></param>
		/// <param name="object value1"></param>
		/// <param name="CCDetailsFields fieldName2"></param>
		/// <param name="string OperatorType2"></param>
		/// <param name="object value1"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName1, string operatorType1, object value1, Constants.CCDetailsFields fieldName2, string operatorType2, object value2)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The two conditions are always joined with AND. Each value binds to its own
				// placeholder, @value1 and @value2.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1"   + " AND " 	+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(conn, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}
		
		/// <summary>
		/// To Get Specific CCDetails By Field Name,Operator Type and Field Value and Join Operand and Field Name,Operator Type and Field Value
		/// </summary>
		/// <param name="CCDetailsFields fieldName1"></param>
		/// <param name="string OperatorType1"></param>
		/// <param name="object value1"></param>
		/// <param name="string joinOperand"></param>
		/// <param name="CCDetailsFields fieldName2"></param>
		/// <param name="string OperatorType2"></param>
		/// <param name="object value1"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.CCDetailsFields fieldName2, string operatorType2, object value2)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is placed between the two conditions as given, for example "AND" or
				// "OR".
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand command = DataConnection.Command(conn, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}
		
		/// <summary>
		/// To Get Specific CCDetails By Field Name,Operator Type and Field Value and Join Operand and Field Name,Operator Type and Field Value and Join Operand and Field Name,Operator Type and Field Value
		/// </summary>
		/// <param name="CCDetailsFields fieldName1"></param>
		/// <param name="string OperatorType1"></param>
		/// <param name="object value1"></param>
		/// <param name="string joinOperand1"></param>
		/// <param name="CCDetailsFields fieldName2"></param>
		/// <param name="string OperatorType2"></param>
		/// <param name="object value1"></param>
		/// <param name="string joinOperand2"></param>
		/// <param name="CCDetailsFields fieldName3"></param>
		/// <param name="string OperatorType3"></param>
		/// <param name="object value1"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.CCDetailsFields fieldName2, string operatorType2, object value2,string joinOperand2, Constants.CCDetailsFields fieldName3, string operatorType3, object value3)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Three conditions are combined left to right with SQL's own precedence, so AND
				// binds tighter than OR. For example, "A OR B AND C" means A OR (B AND C).
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2"
					+ " "+joinOperand2+" " +  fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand command = DataConnection.Command(conn, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                // Every placeholder in the query text needs a matching parameter. Adding a fourth
                // condition means adding both the placeholder and its parameter.
                AddParameter(command, "@value3", value3);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}

		/// <summary>
		/// To Get Specific CCDetails By Field Name and Field Value and ORDERBY
		/// </summary>
		/// <param name="CCDetailsFields fieldName"></param>
		/// <param name="object value"></param>
		/// <param name="String SortField"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName, object value, Constants.CCDetailsFields sortField)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The sort uses the column named by the sortField enum member, in ascending order.
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}
        
        /// <summary>
		/// To Get Specific CCDetails By Field Name, Operator Type and Field Value and ORDERBY
		/// </summary>
		/// <param name="CCDetailsFields fieldName"></param>
		/// <param name="string OperatorType"></param>
		/// <param name="object value"></param>
		/// <param name="String SortField"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
		public static List<BusinessEntities.CCDetails> SelectBy(Constants.CCDetailsFields fieldName, string operatorType, object value, Constants.CCDetailsFields sortField)
		{
            List<BusinessEntities.CCDetails> ccdetailss = new List<BusinessEntities.CCDetails>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "@value", value);
				conn.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					ccdetailss.Add(CCDetails.ToObject(reader));
				}
			}
            return CCDetails.LoadObjects(ccdetailss);
		}

		/// <summary>
		/// To Insert CCDetails
		/// </summary>
		/// <param name="ref CCDetails CCDetails"></param>
		/// <returns>bool</returns>
		public static bool Insert(ref BusinessEntities.CCDetails ccdetails)
		{
			int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
                // The new identity value is returned through the @ID output parameter in the same
                // batch as the INSERT.
                string query = "INSERT INTO " + _tableName + " (" + _CustomerID + ", " + _CCType + ", " + _CCName + ", " + _CCNumber + ", " + _CCExpiry + ", " + _CCRefNum + ") " +  
							   "VALUES (@CustomerID, @CCType, @CCName, @CCNumber, @CCExpiry, @CCRefNum) SET @ID = SCOPE_IDENTITY();";		

				IDbCommand command = DataConnection.Command(conn, query);

				AddParameter(command, "CustomerID", ccdetails.CustomerID);
				AddParameter(command, "CCType", ccdetails.CCType);
				AddParameter(command, "CCName", ccdetails.CCName);
				AddParameter(command, "CCNumber", ccdetails.CCNumber);
				AddParameter(command, "CCExpiry", ccdetails.CCExpiry);
				AddParameter(command, "CCRefNum", ccdetails.CCRefNum);

				
				// The output parameter must be added before the command runs. Its value is filled
				// in only after ExecuteNonQuery returns.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter id = (IDataParameter)command.Parameters["ID"];

				conn.Open();
				result = command.ExecuteNonQuery();
                // This writes the new key back into the caller's entity; a DBNull value here would
                // make the cast throw.
                ccdetails.ID = (int)id.Value;			
			}
			return result > 0;
		}
		
		/// <summary>
		/// To Update CCDetails By Id
		/// </summary>
		/// <param name="CCDetails CCDetails"></param>
		/// <returns>bool</returns>
		public static bool Update(BusinessEntities.CCDetails ccdetails)
        {
			int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Every column except ID is overwritten, so any field left unset on the entity is
				// written as it stands.
				string query = "UPDATE " + _tableName + " SET " +
								_CustomerID + "=@CustomerID, " + 
								_CCType + "=@CCType, " + 
								_CCName + "=@CCName, " + 
								_CCNumber + "=@CCNumber, " + 
								_CCExpiry + "=@CCExpiry, " + 
								_CCRefNum + "=@CCRefNum " +
								"WHERE " + _ID + "=@ID";			
				
				IDbCommand command = DataConnection.Command(conn, query);

				AddParameter(command, "ID", ccdetails.ID);
				AddParameter(command, "CustomerID", ccdetails.CustomerID);
				AddParameter(command, "CCType", ccdetails.CCType);
				AddParameter(command, "CCName", ccdetails.CCName);
				AddParameter(command, "CCNumber", ccdetails.CCNumber);
				AddParameter(command, "CCExpiry", ccdetails.CCExpiry);
				AddParameter(command, "CCRefNum", ccdetails.CCRefNum);

				conn.Open();
				result = command.ExecuteNonQuery();
			}
			// Returns false when no row has the given ID.
			return result > 0;
		}
		
		/// <summary>
		/// To Delete CCDetails By Id
		/// </summary>
		/// <param name="CCDetails CCDetails"></param>
		/// <returns>bool</returns>
		public static bool Delete(BusinessEntities.CCDetails ccdetails)
        {
        	int result = 0;			
			using (IDbConnection conn = DataConnection.Connection())
			{
				string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(conn, query);
				AddParameter(command, "ID", ccdetails.ID);
				
				conn.Open();
				result = command.ExecuteNonQuery();
			}
            // Returns false when no row with that ID existed.
            return result > 0;
		}

        /// <summary>
        /// To Delete all CCDetails
        /// </summary>
        /// <returns></returns>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // There is no WHERE clause, so this removes every card record for every customer.
                string query = "DELETE FROM " + _tableName; 

                IDbCommand command = DataConnection.Command(conn, query);

                conn.Open();
                result = command.ExecuteNonQuery();
            }
            // Returns false when the table was already empty, even though the call succeeded.
            return result > 0;        
        }
		
		#endregion

		#region Protected Methods
		
		/// <summary>
		/// Get object CCDetails from data reader
		/// </summary>
		/// <param name="IDataReader reader"></param>
		/// <returns>CCDetails</returns>
        private static BusinessEntities.CCDetails ToObject(IDataReader reader) 
        {
        	BusinessEntities.CCDetails ccdetails = new BusinessEntities.CCDetails();
			
						// ID must be non-NULL and numeric, or int.Parse throws.
						ccdetails.ID = int.Parse(reader[_ID].ToString());
            // A NULL column is skipped, leaving the entity's default value; only non-NULL values
            // are copied.
            if (reader[_CustomerID] != DBNull.Value)
            {
					// CustomerID is parsed from its string form, so any non-NULL value must be a
					// whole number that fits in an int.
					ccdetails.CustomerID = int.Parse(reader[_CustomerID].ToString());
            }
            if (reader[_CCType] != DBNull.Value)
            {
					ccdetails.CCType = reader[_CCType].ToString();
            }
            if (reader[_CCName] != DBNull.Value)
            {
					ccdetails.CCName = reader[_CCName].ToString();
            }
            if (reader[_CCNumber] != DBNull.Value)
            {
					ccdetails.CCNumber = reader[_CCNumber].ToString();
            }
            if (reader[_CCExpiry] != DBNull.Value)
            {
					// The expiry is kept as text in whatever form the database value's ToString()
					// produces.
					ccdetails.CCExpiry = reader[_CCExpiry].ToString();
            }
            if (reader[_CCRefNum] != DBNull.Value)
            {
					ccdetails.CCRefNum = reader[_CCRefNum].ToString();
            }
			
			   
			return ccdetails;
        }
        
        /// <summary>
		/// Load object CCDetails
		/// </summary>
		/// <param name="CCDetails ccdetails"></param>
		/// <returns>BusinessEntities.CCDetails</returns>
        private static BusinessEntities.CCDetails LoadObject(BusinessEntities.CCDetails ccdetails)
        {
			// This returns the same instance it was given, with no copy made.
			return ccdetails;
        }
        
        /// <summary>
		/// Load generic collection of objects CCDetails
		/// </summary>
		/// <param name="List<CCDetails> ccdetailss"></param>
		/// <returns>List<BusinessEntities.CCDetails></returns>
        private static List<BusinessEntities.CCDetails> LoadObjects(List<BusinessEntities.CCDetails> ccdetailss)
        {
			// The new list holds the same references as the input, in the same order.
			List<BusinessEntities.CCDetails> entities = new List<BusinessEntities.CCDetails>();
			foreach (BusinessEntities.CCDetails ccdetails in ccdetailss)
            {
				entities.Add(LoadObject(ccdetails));
			}
			return entities;
        }
        
        #endregion

	}
}
