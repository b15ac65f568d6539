/*
 * Maps rows of the EquipmentServices table to EquipmentService objects using the same pattern as
 * the stock-item mapper: each static method opens its own connection, builds SQL from the
 * column-name fields, and binds values through AddParameter. Reads turn each row into an object
 * with ToObject and return it through LoadObject or LoadObjects. Filter columns and sort columns
 * come from the names of EquipmentServiceFields members, and CheckOperator supplies any comparison
 * other than equality. Insert fills in the object's ID from the generated identity, and Update and
 * Delete locate their row only by that ID. Insert and Update write all twelve data columns, and
 * ToObject reads them back.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlTypes;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class EquipmentServices : DataAccessObject
	{
		/// <summary>
		/// Spliced into every statement; the column fields below are joined into INSERT and UPDATE
		/// text and used as reader keys in ToObject, so each must match the table's actual column
		/// name.
		/// </summary>
		private static string _tableName = "EquipmentServices";
		
		private static string _ID = "ID";
		private static string _ParentID = "ParentID";
		private static string _EquipID = "EquipID";
		private static string _ServiceType = "ServiceType";
		private static string _ServiceName = "ServiceName";
		private static string _ServiceHours = "ServiceHours";
		private static string _ServiceKilometres = "ServiceKilometres";
		private static string _ServiceDetails = "ServiceDetails";
		private static string _PartsRequired = "PartsRequired";
		private static string _JobID = "JobID";
		private static string _PurchaseOrderID = "PurchaseOrderID";
		private static string _ExpectedCost = "ExpectedCost";
		private static string _ActualCost = "ActualCost";
		
		/// <summary>
		/// Get all EquipmentServices
		/// </summary>
		/// <returns>List of all EquipmentService</returns>
		public static List<EquipmentService> SelectAll()
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			// The using block disposes the connection after the last row is read, so every object
			// exists before LoadObjects runs.
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0}", _tableName);
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		/// <summary>
		/// Get specific EquipmentService
		/// </summary>
		/// <param name="id">ID of EquipmentService to fetch</param>
		/// <returns>EquipmentService</returns>
		public static EquipmentService SelectById(int id)
		{
			// Kept as a constructed object rather than null so the ID test below works when the
			// query returns no row.
			EquipmentService equipmentservice = new EquipmentService();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "ID", id);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				// If more than one row had this ID, each read would replace the object and the
				// last row would be returned.
				while (reader.Read())
				{
					equipmentservice = ToObject(reader);
				}
			}
			
			// A positive ID marks a found row; with no row read, or an ID of zero or less, the
			// method returns null.
			if (equipmentservice.ID > 0)
				return LoadObject(equipmentservice);
			else
				return null;
		}
		
		public static List<EquipmentService> SelectBy(Constants.EquipmentServiceFields fieldName, object value)
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		public static List<EquipmentService> SelectBy(Constants.EquipmentServiceFields fieldName, string operatorType, object value)
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		/// <summary>
		/// Two conditions joined with AND, each with its own column, operator and parameter; a row
		/// must meet both. Example: fields EquipID and ServiceHours with "=" 3 and "&gt;" 500
		/// select services for equipment 3 whose ServiceHours exceed 500, provided CheckOperator
		/// returns those operators unchanged.
		/// </summary>
		public static List<EquipmentService> SelectBy(Constants.EquipmentServiceFields fieldName1, string operatorType1, object value1, Constants.EquipmentServiceFields fieldName2, string operatorType2, object value2)
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
					fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value1", value1);
				AddParameter(command, "@value2", value2);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		/// <summary>
		/// Equality filter sorted by the sortField member's name; no direction is given, so SQL's
		/// default ascending order applies.
		/// </summary>
		public static List<EquipmentService> SelectBy(Constants.EquipmentServiceFields fieldName, object value, Constants.EquipmentServiceFields sortField)
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		/// <summary>
		/// Combines the CheckOperator comparison with the ORDER BY of the previous overload.
		/// </summary>
		public static List<EquipmentService> SelectBy(Constants.EquipmentServiceFields fieldName, string operatorType, object value, Constants.EquipmentServiceFields sortField)
		{
			List<EquipmentService> equipmentservices = new List<EquipmentService>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservices.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservices);
		}
		
		/// <summary>
		/// Insert an EquipmentService
		/// </summary>
		/// <param name="equipmentservice">EquipmentService to insert</param>
		/// <returns>Bool indicating success of insert</returns>
		public static bool Insert(ref EquipmentService equipmentservice)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is left out of the column list because the database generates it; the
				// trailing SET in the same batch reads SCOPE_IDENTITY, the identity created by
				// this INSERT in this scope.
				string commandText = "INSERT INTO " + _tableName + " (" + _ParentID +", " + _EquipID +", " + _ServiceType +", " + _ServiceName +", " + _ServiceHours +", " + _ServiceKilometres +", " + _ServiceDetails +", " + _PartsRequired +", " + _JobID +", " + _PurchaseOrderID +", " + _ExpectedCost +", " + _ActualCost +") VALUES (@ParentID, @EquipID, @ServiceType, @ServiceName, @ServiceHours, @ServiceKilometres, @ServiceDetails, @PartsRequired, @JobID, @PurchaseOrderID, @ExpectedCost, @ActualCost) SET @ID = SCOPE_IDENTITY();";
				
				IDbCommand command = DataConnection.Command(connection, commandText);
				
				// Parameter names match the @ placeholders in the SQL text; a name added here
				// without a matching placeholder, or the reverse, breaks the statement.
				AddParameter(command, "ParentID", equipmentservice.ParentID);
				AddParameter(command, "EquipID", equipmentservice.EquipID);
				AddParameter(command, "ServiceType", equipmentservice.ServiceType);
				AddParameter(command, "ServiceName", equipmentservice.ServiceName);
				AddParameter(command, "ServiceHours", equipmentservice.ServiceHours);
				AddParameter(command, "ServiceKilometres", equipmentservice.ServiceKilometres);
				AddParameter(command, "ServiceDetails", equipmentservice.ServiceDetails);
				AddParameter(command, "PartsRequired", equipmentservice.PartsRequired);
				AddParameter(command, "JobID", equipmentservice.JobID);
				AddParameter(command, "PurchaseOrderID", equipmentservice.PurchaseOrderID);
				AddParameter(command, "ExpectedCost", equipmentservice.ExpectedCost);
				AddParameter(command, "ActualCost", equipmentservice.ActualCost);
				
				// Output parameter declared before execution so the batch can assign the new
				// identity to it; the reference kept below is read after ExecuteNonQuery.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idParam = (IDataParameter)command.Parameters["ID"];
				
				connection.Open();
				numberOfRecordsAffected = command.ExecuteNonQuery();
				
				// Copies the generated key into the passed object so later Update or Delete calls
				// can locate the row.
				equipmentservice.ID = (int)idParam.Value;
			}
			
			// True when the database reported at least one affected row.
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Update an EquipmentService
		/// </summary>
		/// <param name="equipmentservice">The EquipmentService to update</param>
		/// <returns>Bool indicating success of update</returns>
		public static bool Update(EquipmentService equipmentservice)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Overwrites all twelve data columns from the object, so any property left unset
				// on it is written over the stored value.
				string commandText = "UPDATE " + _tableName + " SET " + _ParentID +"=@ParentID, " + _EquipID +"=@EquipID, " + _ServiceType +"=@ServiceType, " + _ServiceName +"=@ServiceName, " + _ServiceHours +"=@ServiceHours, " + _ServiceKilometres +"=@ServiceKilometres, " + _ServiceDetails +"=@ServiceDetails, " + _PartsRequired +"=@PartsRequired, " + _JobID +"=@JobID, " + _PurchaseOrderID +"=@PurchaseOrderID, " + _ExpectedCost +"=@ExpectedCost, " + _ActualCost +"=@ActualCost WHERE " + _ID +"=@ID";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				
				// ID feeds only the WHERE clause; if it matches no row, nothing changes and the
				// method returns false.
				AddParameter(command, "ID", equipmentservice.ID);
				AddParameter(command, "ParentID", equipmentservice.ParentID);
				AddParameter(command, "EquipID", equipmentservice.EquipID);
				AddParameter(command, "ServiceType", equipmentservice.ServiceType);
				AddParameter(command, "ServiceName", equipmentservice.ServiceName);
				AddParameter(command, "ServiceHours", equipmentservice.ServiceHours);
				AddParameter(command, "ServiceKilometres", equipmentservice.ServiceKilometres);
				AddParameter(command, "ServiceDetails", equipmentservice.ServiceDetails);
				AddParameter(command, "PartsRequired", equipmentservice.PartsRequired);
				AddParameter(command, "JobID", equipmentservice.JobID);
				AddParameter(command, "PurchaseOrderID", equipmentservice.PurchaseOrderID);
				AddParameter(command, "ExpectedCost", equipmentservice.ExpectedCost);
				AddParameter(command, "ActualCost", equipmentservice.ActualCost);
				connection.Open();
				
				numberOfRecordsAffected = command.ExecuteNonQuery();
			}
			
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Delete a specific EquipmentService from the database
		/// </summary>
		/// <param name="equipmentservice">EquipmentService you wish to delete</param>
		/// <returns>Bool indicating success of delete</returns>
		public static bool Delete(EquipmentService equipmentservice)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, commandText);
				
				// Only the object's ID decides which row is removed; its other values are ignored.
				AddParameter(command, "ID", equipmentservice.ID);
				connection.Open();
				
				numberOfRecordsAffected = command.ExecuteNonQuery();
			}
			
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Transform a Reader object to EquipmentService object
		/// </summary>
		/// <param name="reader">IDataReader to be transformed</param>
		/// <returns>EquipmentService as object</returns>
		private static EquipmentService ToObject(IDataReader reader)
		{
			EquipmentService equipmentservice = new EquipmentService();

			// ID is parsed with no DBNull check; every other column is assigned only when not
			// DBNull, otherwise the property keeps the value the new object was created with.
			equipmentservice.ID = int.Parse(reader[_ID].ToString());
			if(reader[_ParentID] != DBNull.Value)
				equipmentservice.ParentID = int.Parse(reader[_ParentID].ToString());
			if(reader[_EquipID] != DBNull.Value)
				equipmentservice.EquipID = int.Parse(reader[_EquipID].ToString());
			// Text columns are copied with ToString, while numeric and money columns go through
			// int.Parse or decimal.Parse on their string form.
			if(reader[_ServiceType] != DBNull.Value)
				equipmentservice.ServiceType = reader[_ServiceType].ToString();
			if(reader[_ServiceName] != DBNull.Value)
				equipmentservice.ServiceName = reader[_ServiceName].ToString();
			if(reader[_ServiceHours] != DBNull.Value)
				equipmentservice.ServiceHours = int.Parse(reader[_ServiceHours].ToString());
			if(reader[_ServiceKilometres] != DBNull.Value)
				equipmentservice.ServiceKilometres = int.Parse(reader[_ServiceKilometres].ToString());
			if(reader[_ServiceDetails] != DBNull.Value)
				equipmentservice.ServiceDetails = reader[_ServiceDetails].ToString();
			// bool.Parse accepts the "True" or "False" text that a boolean column value gives
			// through ToString.
			if(reader[_PartsRequired] != DBNull.Value)
				equipmentservice.PartsRequired = bool.Parse(reader[_PartsRequired].ToString());
			if(reader[_JobID] != DBNull.Value)
				equipmentservice.JobID = int.Parse(reader[_JobID].ToString());
			if(reader[_PurchaseOrderID] != DBNull.Value)
				equipmentservice.PurchaseOrderID = int.Parse(reader[_PurchaseOrderID].ToString());
			if(reader[_ExpectedCost] != DBNull.Value)
				equipmentservice.ExpectedCost = decimal.Parse(reader[_ExpectedCost].ToString());
			if(reader[_ActualCost] != DBNull.Value)
				equipmentservice.ActualCost = decimal.Parse(reader[_ActualCost].ToString());

			return equipmentservice;
		}
		
		/// <summary>
		/// Populate a single EquipmentService object with supplemental information
		/// </summary>
		/// <param name="equipmentservice">EquipmentService to be loaded</param>
		/// <returns>Loaded EquipmentService</returns>
		private static EquipmentService LoadObject(EquipmentService equipmentservice)
		{
			// Returns the same instance unchanged; every select method reaches this, directly or
			// through LoadObjects, so extra loading added here applies to all reads.
			return equipmentservice;
		}
		
		/// <summary>
		/// Populate a list of EquipmentServices with supplemental information
		/// </summary>
		/// <param name="equipmentservices">List of EquipmentServices to be loaded</param>
		/// <returns>List of Loaded EquipmentServices</returns>
		private static List<EquipmentService> LoadObjects(List<EquipmentService> equipmentservices)
		{
			// New list holding what LoadObject returns for each item, in input order; an empty
			// input produces an empty list.
			List<EquipmentService> newEquipmentServices = new List<EquipmentService>();
			
			foreach(EquipmentService equipmentservice in equipmentservices)
			{
				newEquipmentServices.Add(LoadObject(equipmentservice));
			}
			
			return newEquipmentServices;
		}
		

	}
}
