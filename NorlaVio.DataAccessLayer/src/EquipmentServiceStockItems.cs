/*
 * Maps rows of the EquipmentServiceStockItems table to EquipmentServiceStockItem objects through
 * static select, insert, update and delete methods built on DataConnection and the AddParameter
 * and CheckOperator helpers. Every read takes the same path: open a fresh connection, run a
 * SELECT, turn each row into an object with ToObject, then pass the result through LoadObject or
 * LoadObjects before returning it. The column-name fields are used both to build the SQL text and
 * as reader keys in ToObject, so the two sides stay in step. Update and Delete find their row only
 * by ID, and Insert fills that ID in from the database.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlTypes;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class EquipmentServiceStockItems : DataAccessObject
	{
		/// <summary>
		/// Spliced into every statement; the column fields below are joined into INSERT and UPDATE
		/// text and read back in ToObject, so a renamed column needs changing only in its field.
		/// </summary>
		private static string _tableName = "EquipmentServiceStockItems";
		
		private static string _ID = "ID";
		private static string _ServiceID = "ServiceID";
		private static string _StockItemID = "StockItemID";
		private static string _Qty = "Qty";
		
		/// <summary>
		/// Get all EquipmentServiceStockItems
		/// </summary>
		/// <returns>List of all EquipmentServiceStockItem</returns>
		public static List<EquipmentServiceStockItem> SelectAll()
		{
			List<EquipmentServiceStockItem> equipmentservicestockitems = new List<EquipmentServiceStockItem>();
			// The using block disposes the connection once every row has been read, so all rows
			// are materialised before LoadObjects runs.
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0}", _tableName);
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservicestockitems.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservicestockitems);
		}
		
		/// <summary>
		/// Get specific EquipmentServiceStockItem
		/// </summary>
		/// <param name="id">ID of EquipmentServiceStockItem to fetch</param>
		/// <returns>EquipmentServiceStockItem</returns>
		public static EquipmentServiceStockItem SelectById(int id)
		{
			// Starts as a constructed object rather than null, so when no row matches, the ID
			// check below still has an object to test.
			EquipmentServiceStockItem equipmentservicestockitem = new EquipmentServiceStockItem();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "ID", id);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				// If several rows carried the same ID, each read would overwrite the object and
				// the last row would win.
				while (reader.Read())
				{
					equipmentservicestockitem = ToObject(reader);
				}
			}
			
			// The ID test is what separates a found row from no row; a row whose ID is zero or
			// negative would also come back as null.
			if (equipmentservicestockitem.ID > 0)
				return LoadObject(equipmentservicestockitem);
			else
				return null;
		}
		
		public static List<EquipmentServiceStockItem> SelectBy(Constants.EquipmentServiceStockItemFields fieldName, object value)
		{
			List<EquipmentServiceStockItem> equipmentservicestockitems = new List<EquipmentServiceStockItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservicestockitems.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservicestockitems);
		}
		
		/// <summary>
		/// The text returned by CheckOperator(operatorType) sits between the column and the
		/// parameter in place of "=", so the filter can use a comparison other than equality.
		/// </summary>
		public static List<EquipmentServiceStockItem> SelectBy(Constants.EquipmentServiceStockItemFields fieldName, string operatorType, object value)
		{
			List<EquipmentServiceStockItem> equipmentservicestockitems = new List<EquipmentServiceStockItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservicestockitems.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservicestockitems);
		}
		
		/// <summary>
		/// Same equality filter, sorted by the sortField member's name; no direction is given, so
		/// SQL's default ascending order applies.
		/// </summary>
		public static List<EquipmentServiceStockItem> SelectBy(Constants.EquipmentServiceStockItemFields fieldName, object value, Constants.EquipmentServiceStockItemFields sortField)
		{
			List<EquipmentServiceStockItem> equipmentservicestockitems = new List<EquipmentServiceStockItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservicestockitems.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservicestockitems);
		}
		
		/// <summary>
		/// Combines the CheckOperator comparison with the ORDER BY of the previous overload.
		/// </summary>
		public static List<EquipmentServiceStockItem> SelectBy(Constants.EquipmentServiceStockItemFields fieldName, string operatorType, object value, Constants.EquipmentServiceStockItemFields sortField)
		{
			List<EquipmentServiceStockItem> equipmentservicestockitems = new List<EquipmentServiceStockItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				AddParameter(command, "@value", value);
				connection.Open();
				
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					equipmentservicestockitems.Add(ToObject(reader));
				}
			}
			
			return LoadObjects(equipmentservicestockitems);
		}
		
		/// <summary>
		/// Insert an EquipmentServiceStockItem
		/// </summary>
		/// <param name="equipmentservicestockitem">EquipmentServiceStockItem to insert</param>
		/// <returns>Bool indicating success of insert</returns>
		public static bool Insert(ref EquipmentServiceStockItem equipmentservicestockitem)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The ID column is left out because the database generates it; the trailing SET
				// runs in the same batch, so SCOPE_IDENTITY returns the identity created by this
				// INSERT.
				string commandText = "INSERT INTO " + _tableName + " (" + _ServiceID +", " + _StockItemID +", " + _Qty +") VALUES (@ServiceID, @StockItemID, @Qty) SET @ID = SCOPE_IDENTITY();";
				
				IDbCommand command = DataConnection.Command(connection, commandText);
				
				AddParameter(command, "ServiceID", equipmentservicestockitem.ServiceID);
				AddParameter(command, "StockItemID", equipmentservicestockitem.StockItemID);
				AddParameter(command, "Qty", equipmentservicestockitem.Qty);
				
				// Declared as an output parameter before execution so the batch can assign it; the
				// reference is kept to read the value after ExecuteNonQuery.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter idParam = (IDataParameter)command.Parameters["ID"];
				
				connection.Open();
				numberOfRecordsAffected = command.ExecuteNonQuery();
				
				// Writes the generated key into the passed object so a later Update or Delete can
				// find its row.
				equipmentservicestockitem.ID = (int)idParam.Value;
			}
			
			// True when the database reported at least one affected row.
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Update an EquipmentServiceStockItem
		/// </summary>
		/// <param name="equipmentservicestockitem">The EquipmentServiceStockItem to update</param>
		/// <returns>Bool indicating success of update</returns>
		public static bool Update(EquipmentServiceStockItem equipmentservicestockitem)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				// All three data columns are overwritten from the object; if its ID matches no
				// row, nothing changes and the method returns false.
				string commandText = "UPDATE " + _tableName + " SET " + _ServiceID +"=@ServiceID, " + _StockItemID +"=@StockItemID, " + _Qty +"=@Qty WHERE " + _ID +"=@ID";
				
				IDbCommand command = DataConnection.Command(connection, commandText);			
				
				AddParameter(command, "ID", equipmentservicestockitem.ID);
				AddParameter(command, "ServiceID", equipmentservicestockitem.ServiceID);
				AddParameter(command, "StockItemID", equipmentservicestockitem.StockItemID);
				AddParameter(command, "Qty", equipmentservicestockitem.Qty);
				connection.Open();
				
				numberOfRecordsAffected = command.ExecuteNonQuery();
			}
			
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Delete a specific EquipmentServiceStockItem from the database
		/// </summary>
		/// <param name="equipmentservicestockitem">EquipmentServiceStockItem you wish to delete</param>
		/// <returns>Bool indicating success of delete</returns>
		public static bool Delete(EquipmentServiceStockItem equipmentservicestockitem)
		{
			int numberOfRecordsAffected = 0;
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, commandText);
				
				// Only the object's ID takes part in the delete; its other values are ignored.
				AddParameter(command, "ID", equipmentservicestockitem.ID);
				connection.Open();
				
				numberOfRecordsAffected = command.ExecuteNonQuery();
			}
			
			return (numberOfRecordsAffected > 0);
		}
		
		/// <summary>
		/// Transform a Reader object to EquipmentServiceStockItem object
		/// </summary>
		/// <param name="reader">IDataReader to be transformed</param>
		/// <returns>EquipmentServiceStockItem as object</returns>
		private static EquipmentServiceStockItem ToObject(IDataReader reader)
		{
			EquipmentServiceStockItem equipmentservicestockitem = new EquipmentServiceStockItem();

			// ID is read without a DBNull check; each other column is set only when it is not
			// DBNull, otherwise the property keeps whatever the new object was created with.
			equipmentservicestockitem.ID = int.Parse(reader[_ID].ToString());
			if(reader[_ServiceID] != DBNull.Value)
				equipmentservicestockitem.ServiceID = int.Parse(reader[_ServiceID].ToString());
			if(reader[_StockItemID] != DBNull.Value)
				equipmentservicestockitem.StockItemID = int.Parse(reader[_StockItemID].ToString());
			if(reader[_Qty] != DBNull.Value)
				equipmentservicestockitem.Qty = decimal.Parse(reader[_Qty].ToString());

			return equipmentservicestockitem;
		}
		
		/// <summary>
		/// Populate a single EquipmentServiceStockItem object with supplemental information
		/// </summary>
		/// <param name="equipmentservicestockitem">EquipmentServiceStockItem to be loaded</param>
		/// <returns>Loaded EquipmentServiceStockItem</returns>
		private static EquipmentServiceStockItem LoadObject(EquipmentServiceStockItem equipmentservicestockitem)
		{
			// Returns the same instance unchanged; every read passes through here, directly from
			// SelectById or through LoadObjects, so any extra loading added here reaches all
			// select methods.
			return equipmentservicestockitem;
		}
		
		/// <summary>
		/// Populate a list of EquipmentServiceStockItems with supplemental information
		/// </summary>
		/// <param name="equipmentservicestockitems">List of EquipmentServiceStockItems to be loaded</param>
		/// <returns>List of Loaded EquipmentServiceStockItems</returns>
		private static List<EquipmentServiceStockItem> LoadObjects(List<EquipmentServiceStockItem> equipmentservicestockitems)
		{
			// A new list holds what LoadObject returns, in the input order; an empty input gives
			// an empty list.
			List<EquipmentServiceStockItem> newEquipmentServiceStockItems = new List<EquipmentServiceStockItem>();
			
			foreach(EquipmentServiceStockItem equipmentservicestockitem in equipmentservicestockitems)
			{
				newEquipmentServiceStockItems.Add(LoadObject(equipmentservicestockitem));
			}
			
			return newEquipmentServiceStockItems;
		}
		

	}
}
