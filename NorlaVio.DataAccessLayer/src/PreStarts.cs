/*
 * Reads and writes rows of the PreStarts table in SQL Server and turns them into PreStart
 * entities, all through static methods. Each public method gets its own connection from
 * DataConnection and builds SQL text from the column-name fields below. It adds any values through
 * the inherited AddParameter and lets the using block close the connection when the work is done.
 * Read methods run each row through ToObject while the reader is open, then pass the list through
 * LoadObjects after the connection has closed. Write methods report success when ExecuteNonQuery
 * affects at least one row, and Insert writes the new identity back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
	// **********************************************************
    // Class: PreStarts (DataAccessObject)
    // Type: SQL Server
    // Description: This is the DataAccessObject class. It represents  
    //              a class of static methods that 
    //              are used to retrieve data from and send data 
    //              to a SQL server database.
    // Client Application Name: NorlaVio
    // Client Namespace Reference: NorlaVio.BusinessEntities
    // **********************************************************

	public class PreStarts : DataAccessObject
	{        
        /// <summary>
        /// These strings are pasted into the SQL text and also used as keys into the reader, so
        /// each one has to match a column of the table exactly. The @ parameter names inside the
        /// SQL strings are typed out separately and do not follow these fields.
        /// </summary>
        private static String 
                _tableName = "PreStarts",
				_ID = "ID",
				_EquipmentID = "EquipmentID",
				_AssetTypeID = "AssetTypeID",
				_PreStartDate = "PreStartDate",
				_Operator = "Operator",
				_FormNum = "FormNum",
				_EquipHours = "EquipHours",
				_EquipKlms = "EquipKlms",
				_FuelUsed = "FuelUsed",
				_ProjectID = "ProjectID",
				_JobID = "JobID",
				_Notes = "Notes";

        #region Select Methods

		/// <summary>
		/// Get a List of all the PreStart records from the database.
		/// </summary>
		/// <returns>List&lt;PreStart&gt;</returns>
		public static List<PreStart> SelectAll()
		{	
			// An empty table gives an empty list here, never null.
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// Every row is read before the using block ends, because the reader cannot be used
				// once the connection is disposed.
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			// The caller gets a new list holding the same PreStart instances that ToObject
			// created.
			return LoadObjects(prestarts);
		}
	
		/// <summary>
		/// Returns a PreStart from the database
		/// </summary>
		/// <returns>PreStart</returns>
		public static PreStart SelectById(int id) 
		{
			// If no row comes back, this instance stays as constructed and is handed to the ID
			// check below.
			PreStart prestart = new PreStart();
			using (IDbConnection conn = DataConnection.Connection())
			{
				string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", id);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				// If more than one row matched, each one overwrites the last, so the final row
				// read is the one kept.
				while (reader.Read()) 
				{
				 	prestart = ToObject(reader);	
				}
			}
            // Only an ID above zero counts as found, so a stored row whose ID is zero or negative
            // still produces null. For example, SelectById(0) returns null even if such a row
            // exists.
            if (prestart.ID > 0)
            {
                return LoadObject(prestart);
            }
            else
            {
                return null;
            }
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName, object value)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// The enum value's ToString gives its member name, and that name becomes the
				// column in the WHERE clause. So every PreStartFields member used here must match
				// a column; only the value travels as a parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName, string operatorType, object value)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Whatever CheckOperator returns for operatorType is placed between the column
				// name and @value.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName1, object value1, PreStartFields fieldName2, object value2)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This overload always compares both fields with = and joins them with AND.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName1, string operatorType1, object value1, PreStartFields fieldName2, string operatorType2, object value2)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Each condition has its own operator, but the join between them is always AND.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName1, string operatorType1, object value1, string joinOperand, PreStartFields fieldName2, string operatorType2, object value2)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// joinOperand is placed between the two conditions just as passed, with no
				// brackets added.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName1, string operatorType1, object value1, string joinOperand1, PreStartFields fieldName2, string operatorType2, object value2, string joinOperand2, PreStartFields fieldName3, string operatorType3, object value3)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No brackets are added, so the database's usual precedence decides the grouping.
				// For example, "A OR B AND C" is evaluated as A OR (B AND C).
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value1", value1);
				AddParameter(comm, "@value2", value2);
				AddParameter(comm, "@value3", value3);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName, object value, PreStartFields sortField)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// No sort direction is given, so ORDER BY on sortField's member name sorts
				// ascending.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		public static List<PreStart> SelectBy(PreStartFields fieldName, string operatorType, object value, PreStartFields sortField)
		{	
			List<PreStart> prestarts = new List<PreStart>();
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This is the operator form of the filter, with an ascending sort on sortField
				// added.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "@value", value);
				conn.Open();
				IDataReader reader = comm.ExecuteReader();
				while (reader.Read()) 
				{
					prestarts.Add(ToObject(reader));
				}
			}
			return LoadObjects(prestarts);
		}

		#endregion
	
		#region Insert, Update and Delete Methods

		/// <summary>
		/// Insert a PreStart record into the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="prestart">PreStart</param>
		/// <returns>bool</returns>
		public static bool Insert(ref PreStart prestart)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{  
				// ID is left out of the column list, and SCOPE_IDENTITY() reads the identity value
				// this INSERT created in the same scope. The two statements run as one batch with
				// no separator between them, and the result goes into the @ID output parameter.
				string sql = "INSERT INTO " + _tableName + " (" + _EquipmentID + ", " + _AssetTypeID + ", " + _PreStartDate + ", " + _Operator + ", " + _FormNum + ", " + _EquipHours + ", " + _EquipKlms + ", " + _FuelUsed + ", " + _ProjectID + ", " + _JobID + ", " + _Notes + ") VALUES (@EquipmentID, @AssetTypeID, @PreStartDate, @Operator, @FormNum, @EquipHours, @EquipKlms, @FuelUsed, @ProjectID, @JobID, @Notes) SET @ID = SCOPE_IDENTITY();";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "EquipmentID", prestart.EquipmentID);
				AddParameter(comm, "AssetTypeID", prestart.AssetTypeID);
				AddParameter(comm, "PreStartDate", prestart.PreStartDate);
				AddParameter(comm, "Operator", prestart.Operator);
				AddParameter(comm, "FormNum", prestart.FormNum);
				AddParameter(comm, "EquipHours", prestart.EquipHours);
				AddParameter(comm, "EquipKlms", prestart.EquipKlms);
				AddParameter(comm, "FuelUsed", prestart.FuelUsed);
				AddParameter(comm, "ProjectID", prestart.ProjectID);
				AddParameter(comm, "JobID", prestart.JobID);
				AddParameter(comm, "Notes", prestart.Notes);
				// The ID parameter is declared as Int32 for output and starts with no value; the
				// database fills it during execution.
				AddParameter(comm, "ID", null, DbType.Int32, ParameterDirection.Output);
				// A reference to the output parameter is kept so its value can be read once the
				// command has run.
				IDataParameter idOutput = (IDataParameter)comm.Parameters["ID"];
				conn.Open();
				result = comm.ExecuteNonQuery();
				// The output value only exists after ExecuteNonQuery has run. Because prestart is
				// passed by ref, this line gives the caller the new ID. If the value came back as
				// DBNull, the int cast throws.
				prestart.ID = (int)idOutput.Value;
			}
			// ExecuteNonQuery returns the affected row count, so a single inserted row gives a
			// result of 1 and returns true.
			return result > 0;
		}	
	 
		/// <summary>
		/// Update a PreStart record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="prestart">PreStart</param>
		/// <returns>bool</returns>
		public static bool Update(PreStart prestart)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{ 
				// All eleven data columns are overwritten from the object's current values. A
				// partly filled object therefore replaces the stored values with whatever its
				// properties hold.
				string sql = "UPDATE " + _tableName + " SET " + _EquipmentID + "=@EquipmentID, " + _AssetTypeID + "=@AssetTypeID, " + _PreStartDate + "=@PreStartDate, " + _Operator + "=@Operator, " + _FormNum + "=@FormNum, " + _EquipHours + "=@EquipHours, " + _EquipKlms + "=@EquipKlms, " + _FuelUsed + "=@FuelUsed, " + _ProjectID + "=@ProjectID, " + _JobID + "=@JobID, " + _Notes + "=@Notes WHERE " + _ID + "=@ID";
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", prestart.ID);
				AddParameter(comm, "EquipmentID", prestart.EquipmentID);
				AddParameter(comm, "AssetTypeID", prestart.AssetTypeID);
				AddParameter(comm, "PreStartDate", prestart.PreStartDate);
				AddParameter(comm, "Operator", prestart.Operator);
				AddParameter(comm, "FormNum", prestart.FormNum);
				AddParameter(comm, "EquipHours", prestart.EquipHours);
				AddParameter(comm, "EquipKlms", prestart.EquipKlms);
				AddParameter(comm, "FuelUsed", prestart.FuelUsed);
				AddParameter(comm, "ProjectID", prestart.ProjectID);
				AddParameter(comm, "JobID", prestart.JobID);
				AddParameter(comm, "Notes", prestart.Notes);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			// An ID that matches no row updates nothing, and the method returns false instead of
			// throwing.
			return result > 0;
		}
	
		/// <summary>
		/// Delete a PreStart record from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <param name="prestart">PreStart</param>
		/// <returns>bool</returns>
		public static bool Delete(PreStart prestart)
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// Only the ID is matched, so no other property of prestart is compared with the
				// stored row.
				string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand comm = DataConnection.Command(conn, sql);
				AddParameter(comm, "ID", prestart.ID);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}
	
		/// <summary>
		/// Deletes all records from the database and return a boolean True if 
		/// successfull
		/// </summary>
		/// <returns>bool</returns>
		public static bool DeleteAll()
		{
			int result = 0;
			using (IDbConnection conn = DataConnection.Connection())
			{
				// This clears the whole table. An already empty table returns false even though
				// nothing failed.
				string sql = "DELETE FROM " + _tableName;
				IDbCommand comm = DataConnection.Command(conn, sql);
				conn.Open();
				result = comm.ExecuteNonQuery();
			}
			return result > 0;
		}

		#endregion
		
		#region Helper Methods

		/// <summary>
		/// Create a PreStart object from the DataBase.
		/// </summary>
		/// <param name="reader">IDataReader</param>
		/// <returns>PreStart</returns>
		private static PreStart ToObject(IDataReader reader)
        {
			PreStart prestart = new PreStart();
			// ID has no DBNull check. A NULL ID turns into an empty string, and int.Parse throws a
			// FormatException on it.
			prestart.ID = int.Parse(reader[_ID].ToString());
			
			// Each nullable column is only assigned when it holds a value. A NULL column leaves
			// the property at whatever the PreStart constructor set.
			if (reader[_EquipmentID] != DBNull.Value)
			{
				prestart.EquipmentID = int.Parse(reader[_EquipmentID].ToString());
			}
			
			if (reader[_AssetTypeID] != DBNull.Value)
			{
				prestart.AssetTypeID = int.Parse(reader[_AssetTypeID].ToString());
			}
			
			if (reader[_PreStartDate] != DBNull.Value)
			{
				// The date is turned into text with ToString and parsed back with DateTime.Parse,
				// and both steps use the current culture's format.
				prestart.PreStartDate = DateTime.Parse(reader[_PreStartDate].ToString());
			}
			
			if (reader[_Operator] != DBNull.Value)
			{
				prestart.Operator = int.Parse(reader[_Operator].ToString());
			}
			
			if (reader[_FormNum] != DBNull.Value)
			{
				prestart.FormNum = reader[_FormNum].ToString();
			}
			
			if (reader[_EquipHours] != DBNull.Value)
			{
				// The decimal columns also go through their text form, so decimal.Parse reads the
				// number as ToString wrote it in the same culture.
				prestart.EquipHours = decimal.Parse(reader[_EquipHours].ToString());
			}
			
			if (reader[_EquipKlms] != DBNull.Value)
			{
				prestart.EquipKlms = decimal.Parse(reader[_EquipKlms].ToString());
			}
			
			if (reader[_FuelUsed] != DBNull.Value)
			{
				prestart.FuelUsed = decimal.Parse(reader[_FuelUsed].ToString());
			}
			
			if (reader[_ProjectID] != DBNull.Value)
			{
				prestart.ProjectID = int.Parse(reader[_ProjectID].ToString());
			}
			
			if (reader[_JobID] != DBNull.Value)
			{
				prestart.JobID = int.Parse(reader[_JobID].ToString());
			}
			
			if (reader[_Notes] != DBNull.Value)
			{
				// Notes and FormNum are copied as strings without any parsing.
				prestart.Notes = reader[_Notes].ToString();
			}
			
			return prestart;
        }

		/// <summary>
		/// Takes a PreStart and returns a business ready PreStart with a collection of 
		/// child objects/items assigned.
		/// </summary>
		/// <param name="prestart">PreStart</param>
		/// <returns>PreStart</returns>
		private static PreStart LoadObject(PreStart prestart)
        {
			// Nothing is loaded here; the same instance is returned unchanged.
			return prestart;
        }

		/// <summary>
		/// Takes a Collection of PreStart and returns a business ready Collection 
		/// with a collection of child objects/items assigned to each item.
		/// </summary>
		/// <param name="prestarts">List&lt;PreStart&gt;</param>
		/// <returns>List&lt;PreStart&gt;</returns>
		private static List<PreStart> LoadObjects(List<PreStart> prestarts)
        {
            // The output list is new but holds the same instances in the same order. An empty
            // input gives an empty output.
            List<PreStart> returnList = new List<PreStart>();
            foreach (PreStart prestart in prestarts)
            {
				returnList.Add(LoadObject(prestart));
            }
            return returnList;
        }
        
		#endregion
	}
}
