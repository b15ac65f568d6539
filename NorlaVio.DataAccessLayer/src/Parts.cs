/*
 * Maps rows of the Parts table to Part objects and back, for reading, inserting, updating and
 * deleting. Every public method opens its own connection from DataConnection inside a using block,
 * builds SQL text from the column-name fields below, binds values through AddParameter where it
 * needs them, and runs the command. Read paths turn each row into a Part with ToObject and then
 * pass the results through LoadObjects or LoadObject before returning. Writes report success as
 * whether at least one row was affected. No state is kept between calls apart from the fixed table
 * and column names.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
	public class Parts : DataAccessObject
	{
		#region Constants

		private static string _tableName = "Parts";

		/// <summary>
		/// Column names serve both as the reader keys in ToObject and as the column lists in the
		/// INSERT and UPDATE text, so renaming one here changes every query at once.
		/// </summary>
		private static string _ID = "ID";
		private static string _PartParent = "PartParent";
		private static string _JobID = "JobID";
		private static string _TaskID = "TaskID";
		private static string _GLCostCode = "GLCostCode";
		private static string _BuyPrice = "BuyPrice";
		private static string _GLSaleCode = "GLSaleCode";
		private static string _OrderNum = "OrderNum";
		private static string _Qty = "Qty";
		private static string _StockItemID = "StockItemID";
		private static string _StockSerialID = "StockSerialID";
		private static string _CourierIn = "CourierIn";
		private static string _InConsignmentNote = "InConsignmentNote";
		private static string _DateOut = "DateOut";
		private static string _CourierOut = "CourierOut";
		private static string _OutConsignmentNote = "OutConsignmentNote";
		private static string _LocationID = "LocationID";
		private static string _LocationCode = "LocationCode";
		private static string _VehicleID = "VehicleID";
		private static string _Descrip = "Descrip";
		private static string _PartCode = "PartCode";
		private static string _DateOrdered = "DateOrdered";
		private static string _DateReceived = "DateReceived";
		private static string _SellPrice = "SellPrice";
		private static string _StockLevel = "StockLevel";
		private static string _SerialNum = "SerialNum";

		#endregion

		/// <summary>
		/// Returns every row of the table in whatever order the database yields, since no ORDER BY
		/// is given; an empty table gives an empty list.
		/// </summary>
		public static List<Part> SelectAll()
		{
			var list = new List<Part>();

			using (var connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName;

				IDbCommand command = DataConnection.Command(connection, commandText);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}

		/// <summary>
		/// Looks up one Part by primary key and returns null when none is found.
		/// </summary>
		public static Part SelectById(int id)
		{
			var part = new Part();

			using (var connection = DataConnection.Connection())
			{
				string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", id);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				// If more than one row matched, each one overwrites part, so the last row read is
				// the one returned.
				while (reader.Read())
				{
					part = ToObject(reader);
				}
			}

			// With no matching row, part is still the freshly constructed instance, so null is
			// returned unless that instance's ID is positive; a stored row whose ID is 0 or below
			// is also treated as not found.
			if (part.ID > 0)
				return LoadObject(part);

			return null;
		}

		public static List<Part> SelectBy(PartFields fieldName, object value)
		{
			var list = new List<Part>();

			using (var connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}

		public static List<Part> SelectBy(PartFields fieldName, string operatorType, object value)
		{
			var list = new List<Part>();

			using (var connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}

		/// <summary>
		/// Filters on equality and orders the results by sortField. The sort field is also turned
		/// into its member name, so it must name a column; the sort is ascending because no
		/// direction is given.
		/// </summary>
		public static List<Part> SelectBy(PartFields fieldName, object value, PartFields sortField)
		{
			var list = new List<Part>();

			using (var connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}

		public static List<Part> SelectBy(PartFields fieldName, string operatorType, object value, PartFields sortField)
		{
			var list = new List<Part>();

			using (var connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					list.Add(ToObject(reader));
				}
			}

			return LoadObjects(list);
		}
		
		/// <summary>
		/// Inserts the part and writes the new identity into part.ID on the caller's object through
		/// the ref parameter. ID is not in the column list, so any ID already on part is ignored.
		/// </summary>
		public static bool Insert(ref Part part)
		{
			int recordsEffected = 0;

			using (var connection = DataConnection.Connection())
			{
				// SCOPE_IDENTITY() returns the identity value generated by the INSERT in this same
				// batch, and the trailing SET copies it into the @ID output parameter. The column
				// list and the VALUES list must stay in the same order, because values are matched
				// to columns by position.
				string commandText = "INSERT INTO " + _tableName + " (" + _PartParent + ", " + _JobID + ", " + _TaskID + ", " + _GLCostCode + ", " + _BuyPrice + ", " + _GLSaleCode + ", " + _OrderNum + ", " + _Qty + ", " + _StockItemID + ", " + _StockSerialID + ", " + _CourierIn + ", " + _InConsignmentNote + ", " + _DateOut + ", " + _CourierOut + ", " + _OutConsignmentNote + ", " + _LocationID + ", " + _LocationCode + ", " + _VehicleID + ", " + _Descrip + ", " + _PartCode + ", " + _DateOrdered + ", " + _DateReceived + ", " + _SellPrice + ", " + _StockLevel + ", " + _SerialNum + ") VALUES (@PartParent, @JobID, @TaskID, @GLCostCode, @BuyPrice, @GLSaleCode, @OrderNum, @Qty, @StockItemID, @StockSerialID, @CourierIn, @InConsignmentNote, @DateOut, @CourierOut, @OutConsignmentNote, @LocationID, @LocationCode, @VehicleID, @Descrip, @PartCode, @DateOrdered, @DateReceived, @SellPrice, @StockLevel, @SerialNum) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, commandText);

				AddParameter(command, "PartParent", part.PartParent);
				AddParameter(command, "JobID", part.JobID);
				AddParameter(command, "TaskID", part.TaskID);
				AddParameter(command, "GLCostCode", part.GLCostCode);
				AddParameter(command, "BuyPrice", part.BuyPrice);
				AddParameter(command, "GLSaleCode", part.GLSaleCode);
				AddParameter(command, "OrderNum", part.OrderNum);
				AddParameter(command, "Qty", part.Qty);
				AddParameter(command, "StockItemID", part.StockItemID);
				AddParameter(command, "StockSerialID", part.StockSerialID);
				AddParameter(command, "CourierIn", part.CourierIn);
				AddParameter(command, "InConsignmentNote", part.InConsignmentNote);
				AddParameter(command, "DateOut", part.DateOut);
				AddParameter(command, "CourierOut", part.CourierOut);
				AddParameter(command, "OutConsignmentNote", part.OutConsignmentNote);
				AddParameter(command, "LocationID", part.LocationID);
				AddParameter(command, "LocationCode", part.LocationCode);
				AddParameter(command, "VehicleID", part.VehicleID);
				AddParameter(command, "Descrip", part.Descrip);
				AddParameter(command, "PartCode", part.PartCode);
				AddParameter(command, "DateOrdered", part.DateOrdered);
				AddParameter(command, "DateReceived", part.DateReceived);
				AddParameter(command, "SellPrice", part.SellPrice);
				AddParameter(command, "StockLevel", part.StockLevel);
				AddParameter(command, "SerialNum", part.SerialNum);
				// Declared as an Int32 output parameter with no input value. The reference is kept
				// in output so its value can be read once the command has run.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter output = (IDataParameter)command.Parameters["ID"];
				
				connection.Open();
				recordsEffected = command.ExecuteNonQuery();
				// Output parameter values are only filled in after ExecuteNonQuery returns, so
				// this read has to come after the execute call.
				part.ID = (int)output.Value;
			}

			// recordsEffected counts the rows touched by the INSERT, so inserting one part gives 1
			// and true.
			return (recordsEffected > 0);
		}

		/// <summary>
		/// Overwrites every column except ID for the row whose ID equals part.ID. Properties left
		/// unset on part are therefore written as they stand rather than kept from the database.
		/// Returns false when no row has that ID.
		/// </summary>
		public static bool Update(Part part)
		{
			int recordsAffected = 0;

			using (var connection = DataConnection.Connection())
			{
				string commandText = "UPDATE " + _tableName + " SET " + _PartParent + "=@PartParent, " + _JobID + "=@JobID, " + _TaskID + "=@TaskID, " + _GLCostCode + "=@GLCostCode, " + _BuyPrice + "=@BuyPrice, " + _GLSaleCode + "=@GLSaleCode, " + _OrderNum + "=@OrderNum, " + _Qty + "=@Qty, " + _StockItemID + "=@StockItemID, " + _StockSerialID + "=@StockSerialID, " + _CourierIn + "=@CourierIn, " + _InConsignmentNote + "=@InConsignmentNote, " + _DateOut + "=@DateOut, " + _CourierOut + "=@CourierOut, " + _OutConsignmentNote + "=@OutConsignmentNote, " + _LocationID + "=@LocationID, " + _LocationCode + "=@LocationCode, " + _VehicleID + "=@VehicleID, " + _Descrip + "=@Descrip, " + _PartCode + "=@PartCode, " + _DateOrdered + "=@DateOrdered, " + _DateReceived + "=@DateReceived, " + _SellPrice + "=@SellPrice, " + _StockLevel + "=@StockLevel, " + _SerialNum + "=@SerialNum WHERE " + _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, commandText);

				AddParameter(command, "PartParent", part.PartParent);
				AddParameter(command, "JobID", part.JobID);
				AddParameter(command, "TaskID", part.TaskID);
				AddParameter(command, "GLCostCode", part.GLCostCode);
				AddParameter(command, "BuyPrice", part.BuyPrice);
				AddParameter(command, "GLSaleCode", part.GLSaleCode);
				AddParameter(command, "OrderNum", part.OrderNum);
				AddParameter(command, "Qty", part.Qty);
				AddParameter(command, "StockItemID", part.StockItemID);
				AddParameter(command, "StockSerialID", part.StockSerialID);
				AddParameter(command, "CourierIn", part.CourierIn);
				AddParameter(command, "InConsignmentNote", part.InConsignmentNote);
				AddParameter(command, "DateOut", part.DateOut);
				AddParameter(command, "CourierOut", part.CourierOut);
				AddParameter(command, "OutConsignmentNote", part.OutConsignmentNote);
				AddParameter(command, "LocationID", part.LocationID);
				AddParameter(command, "LocationCode", part.LocationCode);
				AddParameter(command, "VehicleID", part.VehicleID);
				AddParameter(command, "Descrip", part.Descrip);
				AddParameter(command, "PartCode", part.PartCode);
				AddParameter(command, "DateOrdered", part.DateOrdered);
				AddParameter(command, "DateReceived", part.DateReceived);
				AddParameter(command, "SellPrice", part.SellPrice);
				AddParameter(command, "StockLevel", part.StockLevel);
				AddParameter(command, "SerialNum", part.SerialNum);
				// ID is used only in the WHERE clause; it picks the row and is never changed.
				AddParameter(command, "ID", part.ID);

				connection.Open();
				recordsAffected = command.ExecuteNonQuery();
			}

			return (recordsAffected > 0);
		}
		
		/// <summary>
		/// Removes the row with part.ID and reads no other property of part. A missing row gives
		/// false rather than an error.
		/// </summary>
		public static bool Delete(Part part)
		{
			int recordsAffected = 0;

			using (var connection = DataConnection.Connection())
			{
				string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", part.ID);

				connection.Open();
				recordsAffected = command.ExecuteNonQuery();
			}

			return recordsAffected > 0;
		}

		#region Private Methods

		/// <summary>
		/// Builds a Part from the current reader row by reading each column by name, turning it
		/// into a string and parsing it back into the property's type. ID is read without a DBNull
		/// check, so the query must return a non-null ID column. Every other column is checked, and
		/// a null leaves that property at whatever value new Part() gave it.
		/// </summary>
		private static Part ToObject(IDataReader reader)
		{
			var obj = new Part();

			obj.ID = Int32.Parse(reader[_ID].ToString());
			if (reader[_PartParent] != DBNull.Value)
				obj.PartParent = Int32.Parse(reader[_PartParent].ToString());
			if (reader[_JobID] != DBNull.Value)
				obj.JobID = Int32.Parse(reader[_JobID].ToString());
			if (reader[_TaskID] != DBNull.Value)
				obj.TaskID = Int32.Parse(reader[_TaskID].ToString());
			if (reader[_GLCostCode] != DBNull.Value)
				obj.GLCostCode = Int32.Parse(reader[_GLCostCode].ToString());
			// Decimals and dates go through ToString and Parse, and both use the current culture.
			// For example, a BuyPrice of 12.50 becomes the string "12.50" under a culture with a
			// dot separator and is parsed back to 12.50m.
			if (reader[_BuyPrice] != DBNull.Value)
				obj.BuyPrice = Decimal.Parse(reader[_BuyPrice].ToString());
			if (reader[_GLSaleCode] != DBNull.Value)
				obj.GLSaleCode = Int32.Parse(reader[_GLSaleCode].ToString());
			if (reader[_OrderNum] != DBNull.Value)
				obj.OrderNum = reader[_OrderNum].ToString();
			if (reader[_Qty] != DBNull.Value)
				obj.Qty = Decimal.Parse(reader[_Qty].ToString());
			if (reader[_StockItemID] != DBNull.Value)
				obj.StockItemID = Int32.Parse(reader[_StockItemID].ToString());
			if (reader[_StockSerialID] != DBNull.Value)
				obj.StockSerialID = Int32.Parse(reader[_StockSerialID].ToString());
			if (reader[_CourierIn] != DBNull.Value)
				obj.CourierIn = Int32.Parse(reader[_CourierIn].ToString());
			if (reader[_InConsignmentNote] != DBNull.Value)
				obj.InConsignmentNote = reader[_InConsignmentNote].ToString();
			if (reader[_DateOut] != DBNull.Value)
				obj.DateOut = DateTime.Parse(reader[_DateOut].ToString());
			if (reader[_CourierOut] != DBNull.Value)
				obj.CourierOut = Int32.Parse(reader[_CourierOut].ToString());
			if (reader[_OutConsignmentNote] != DBNull.Value)
				obj.OutConsignmentNote = reader[_OutConsignmentNote].ToString();
			if (reader[_LocationID] != DBNull.Value)
				obj.LocationID = Int32.Parse(reader[_LocationID].ToString());
			if (reader[_LocationCode] != DBNull.Value)
				obj.LocationCode = reader[_LocationCode].ToString();
			if (reader[_VehicleID] != DBNull.Value)
				obj.VehicleID = Int32.Parse(reader[_VehicleID].ToString());
			if (reader[_Descrip] != DBNull.Value)
				obj.Descrip = reader[_Descrip].ToString();
			if (reader[_PartCode] != DBNull.Value)
				obj.PartCode = reader[_PartCode].ToString();
			if (reader[_DateOrdered] != DBNull.Value)
				obj.DateOrdered = DateTime.Parse(reader[_DateOrdered].ToString());
			if (reader[_DateReceived] != DBNull.Value)
				obj.DateReceived = DateTime.Parse(reader[_DateReceived].ToString());
			if (reader[_SellPrice] != DBNull.Value)
				obj.SellPrice = Decimal.Parse(reader[_SellPrice].ToString());
			if (reader[_StockLevel] != DBNull.Value)
				obj.StockLevel = Decimal.Parse(reader[_StockLevel].ToString());
			if (reader[_SerialNum] != DBNull.Value)
				obj.SerialNum = reader[_SerialNum].ToString();

			return obj;
		}

		/// <summary>
		/// Returns the same instance it is given; every read path still routes its results through
		/// it.
		/// </summary>
		private static Part LoadObject(Part part)
		{
			return part;
		}

		/// <summary>
		/// Builds a new list holding the same Part instances in the same order, each passed through
		/// LoadObject; an empty input gives an empty list.
		/// </summary>
		private static List<Part> LoadObjects(List<Part> parts)
		{
			var list = new List<Part>();

			foreach (Part obj in parts)
			{
				list.Add(LoadObject(obj));
			}

			return list;
		}

		#endregion
	}
}
