/*
 * Maps rows of the ReturnApprovals table to ReturnApproval objects and back, using static methods
 * that each open their own connection from DataConnection, run one parameterized command and
 * release the connection when the using block ends. Select methods read each row through ToObject,
 * which copies the columns into properties, and pass the results through LoadObjects or LoadObject
 * before returning. Filtered selects put the enum member name of the field into the SQL text, and
 * the overloads that take an operator first pass it through CheckOperator. Insert writes all
 * columns but ID and copies the new identity back into the caller's object, while Update and
 * Delete find the row by ID.
 */
using System;
using System.Data;
using System.Data.SqlClient;

using System.Collections.Generic;

using NorlaVio.BusinessEntities;


namespace NorlaVio.DataAccessLayer
{
	public class ReturnApprovals : DataAccessObject
	{
        //TABLE STRING VARIABLES
		private static string _tableName = "ReturnApprovals";
		/// <summary>
		/// Column names used both to build SQL and to index the reader in ToObject, so each must
		/// match the table's column name.
		/// </summary>
		private static string _ID = "ID";
		private static string _StockItemID = "StockItemID";
		private static string _SerialID = "SerialID";
		private static string _RANum = "RANum";
		private static string _RADate = "RADate";
		private static string _SupplierID = "SupplierID";
		private static string _InvoiceID = "InvoiceID";
		private static string _Outcome = "Outcome";
		private static string _Notes = "Notes";
		private static string _Comments = "Comments";
        //END TABLE STRING VARIABLES

		private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };

		#region Select Methods
		
        /// <summary>
        /// Returns every row of the table; an empty table gives an empty list, not null.
        /// </summary>
        public static List<ReturnApproval> SelectAll()
		{
			List<ReturnApproval> returnapprovals = new List<ReturnApproval>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sqlSelect = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					returnapprovals.Add(ToObject(reader));
				}
			}
			return LoadObjects(returnapprovals);
		}
		
		public static ReturnApproval SelectById(int id)
		{
			ReturnApproval returnapproval = new ReturnApproval();
			using (IDbConnection connection = DataConnection.Connection())
			{
                string sqlSelect = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "ID", id);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				// If several rows match, the loop keeps the last one; if none match, the object
				// stays as the constructor made it.
				while (reader.Read())
				{
					returnapproval = ToObject(reader);;
				}
			}

			// An ID of zero or less is treated as not found, which relies on the ID left by the
			// ReturnApproval constructor not being positive.
			if (returnapproval.ID > 0)
			{
				return LoadObject(returnapproval);
			}
			else
			{
				return null;
			}
		}
		
		/// <summary>
		/// Matches rows where the column equals value; the column name comes from
		/// fieldName.ToString(), so each enum member name must be a column of this table.
		/// </summary>
		public static List<ReturnApproval> SelectBy(Constants.ReturnApprovalFields fieldName, object value)
		{
			List<ReturnApproval> returnapprovals = new List<ReturnApproval>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					returnapprovals.Add(ToObject(reader));
				}
			}
			return LoadObjects(returnapprovals);
		}
		
		public static List<ReturnApproval> SelectBy(Constants.ReturnApprovalFields fieldName, string operatorType, object value)
		{
			List<ReturnApproval> returnapprovals = new List<ReturnApproval>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// CheckOperator runs while the string is built, so an unsupported operator throws
				// ArgumentException before connection.Open is reached.
				string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					returnapprovals.Add(ToObject(reader));
				}
			}
			return LoadObjects(returnapprovals);
		}
		
		/// <summary>
		/// Same filter as the two-argument SelectBy, with rows sorted by sortField in the default
		/// ascending order of ORDER BY.
		/// </summary>
		public static List<ReturnApproval> SelectBy(Constants.ReturnApprovalFields fieldName, object value, Constants.ReturnApprovalFields sortField)
		{
			List<ReturnApproval> returnapprovals = new List<ReturnApproval>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString() + "";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					returnapprovals.Add(ToObject(reader));
				}
			}
			return LoadObjects(returnapprovals);
		}
		
		/// <summary>
		/// Combines the checked operator of the three-argument overload with the ORDER BY of the
		/// sorted overload.
		/// </summary>
		public static List<ReturnApproval> SelectBy(Constants.ReturnApprovalFields fieldName, string operatorType, object value, Constants.ReturnApprovalFields sortField)
		{
			List<ReturnApproval> returnapprovals = new List<ReturnApproval>();
			using (IDbConnection connection = DataConnection.Connection())
			{
                string sqlSelect = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString() + "";
				IDbCommand command = DataConnection.Command(connection, sqlSelect);
				AddParameter(command, "@value", value);
				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					returnapprovals.Add(ToObject(reader));
				}
			}
			return LoadObjects(returnapprovals);
		}
		#endregion
		
		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Takes the entity by ref and writes the generated key into its ID; ID is not in the
		/// column list, so the table assigns it.
		/// </summary>
		public static bool Insert(ref ReturnApproval returnapproval)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
                // SCOPE_IDENTITY() runs in the same batch and scope as the INSERT, so it yields
                // this row's identity and not one created by a trigger; the value leaves through
                // the @ID output parameter.
                string sqlInsert = "INSERT INTO " + _tableName + " ("
                    + _StockItemID + ", " 
                    + _SerialID + ", " 
                    + _RANum + ", " 
                    + _RADate + ", " 
                    + _SupplierID + ", " 
                    + _InvoiceID + ", " 
                    + _Outcome + ", " 
                    + _Notes + ", " 
                    + _Comments + ") VALUES (@StockItemID, @SerialID, @RANum, @RADate, @SupplierID, @InvoiceID, @Outcome, @Notes, @Comments) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sqlInsert);
				AddParameter(command, "StockItemID", returnapproval.StockItemID);
				AddParameter(command, "SerialID", returnapproval.SerialID);
				AddParameter(command, "RANum", returnapproval.RANum);
				AddParameter(command, "RADate", returnapproval.RADate);
				AddParameter(command, "SupplierID", returnapproval.SupplierID);
				AddParameter(command, "InvoiceID", returnapproval.InvoiceID);
				AddParameter(command, "Outcome", returnapproval.Outcome);
				AddParameter(command, "Notes", returnapproval.Notes);
				AddParameter(command, "Comments", returnapproval.Comments);

				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// Keeps a reference to the output parameter so its value can be read once the
				// command has run.
				IDataParameter outputParam = (IDataParameter)command.Parameters["ID"];

				connection.Open();
				result = command.ExecuteNonQuery();
				// The output value is only set after ExecuteNonQuery returns, so this read must
				// follow it.
				returnapproval.ID = (int)outputParam.Value;
			}
			return (result > 0) ? true : false;
		}

		/// <summary>
		/// Overwrites every column except ID on the row whose ID matches; when no row has that ID,
		/// ExecuteNonQuery reports 0 and the method returns false.
		/// </summary>
		public static bool Update(ReturnApproval returnapproval)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
                string sqlUpdate = "UPDATE " + _tableName + " SET "
                    + _StockItemID + "=@StockItemID, "
                    + _SerialID + "=@SerialID, "
                    + _RANum + "=@RANum, "
                    + _RADate + "=@RADate, "
                    + _SupplierID + "=@SupplierID, "
                    + _InvoiceID + "=@InvoiceID, "
                    + _Outcome + "=@Outcome, "
                    + _Notes + "=@Notes, "
                    + _Comments + "=@Comments WHERE " + _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, sqlUpdate);
				AddParameter(command, "ID", returnapproval.ID);
				AddParameter(command, "StockItemID", returnapproval.StockItemID);
				AddParameter(command, "SerialID", returnapproval.SerialID);
				AddParameter(command, "RANum", returnapproval.RANum);
				AddParameter(command, "RADate", returnapproval.RADate);
				AddParameter(command, "SupplierID", returnapproval.SupplierID);
				AddParameter(command, "InvoiceID", returnapproval.InvoiceID);
				AddParameter(command, "Outcome", returnapproval.Outcome);
				AddParameter(command, "Notes", returnapproval.Notes);
				AddParameter(command, "Comments", returnapproval.Comments);

				connection.Open();
				result = command.ExecuteNonQuery(); 
			}
			return (result > 0) ? true : false;			
		}

		/// <summary>
		/// Only the object's ID is used; returns false when no row had that ID.
		/// </summary>
		public static bool Delete(ReturnApproval returnapproval)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
                string sqlDelete = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sqlDelete);
				AddParameter(command, "ID", returnapproval.ID);
				connection.Open();
				result = command.ExecuteNonQuery();
			}
			return (result > 0) ? true : false;
		}
		
		#endregion


		#region Helper Methods

		
		/// <summary>
		/// Builds one entity from the reader's current row. ID is parsed without a DBNull check, so
		/// every row must carry it; any other column that is NULL leaves that property at whatever
		/// the ReturnApproval constructor set.
		/// </summary>
		private static ReturnApproval ToObject(IDataReader reader)
		{
			ReturnApproval returnapproval = new ReturnApproval();
			// Integers go through their text form, so a column holding 42 becomes "42" and then
			// 42.
			returnapproval.ID = int.Parse(reader[_ID].ToString());

            if (reader[_StockItemID] != DBNull.Value)
            {
                returnapproval.StockItemID = int.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_SerialID] != DBNull.Value)
            {
                returnapproval.SerialID = int.Parse(reader[_SerialID].ToString());
            }
            if (reader[_RANum] != DBNull.Value)
            {
                returnapproval.RANum = reader[_RANum].ToString();
            }
            if (reader[_RADate] != DBNull.Value)
            {
                // The date is turned into text and parsed back, so both steps follow the current
                // culture's date format.
                returnapproval.RADate = DateTime.Parse(reader[_RADate].ToString());
            }
            if (reader[_SupplierID] != DBNull.Value)
            {
                returnapproval.SupplierID = int.Parse(reader[_SupplierID].ToString());
            }
            if (reader[_InvoiceID] != DBNull.Value)
            {
                returnapproval.InvoiceID = int.Parse(reader[_InvoiceID].ToString());
            }
            if (reader[_Outcome] != DBNull.Value)
            {
                returnapproval.Outcome = reader[_Outcome].ToString();
            }
            if (reader[_Notes] != DBNull.Value)
            {
                returnapproval.Notes = reader[_Notes].ToString();
            }
            if (reader[_Comments] != DBNull.Value)
            {
                returnapproval.Comments = reader[_Comments].ToString();
            }
            
			return returnapproval;
		}

		/// <summary>
		/// Returns the same object it receives with nothing added; SelectById and LoadObjects route
		/// each result through it.
		/// </summary>
		private static ReturnApproval LoadObject(ReturnApproval returnapproval)
		{
			return returnapproval;
		}

		/// <summary>
		/// Copies the list into a new one, calling LoadObject on each item in order; an empty input
		/// gives an empty list.
		/// </summary>
		private static List<ReturnApproval> LoadObjects(List<ReturnApproval> returnapprovals)
		{
			List<ReturnApproval> tmpReturnApprovals = new List<ReturnApproval>();
			foreach (ReturnApproval item in returnapprovals)
			{
				tmpReturnApprovals.Add(LoadObject(item));
			}
			return tmpReturnApprovals;
		}

		/// <summary>
		/// Matches the operator against _allowedOperators: null becomes empty, spaces at both ends
		/// are trimmed and case is ignored, and the entry from the array is returned, so " not like
		/// " yields "NOT LIKE". Anything else, including null or empty, throws ArgumentException,
		/// so only listed operators reach the SQL text.
		/// </summary>
		private static string CheckOperator(string operatorType)
		{
			string op = (operatorType ?? String.Empty).Trim();
			foreach (string allowed in _allowedOperators)
			{
				if (String.Equals(op, allowed, StringComparison.OrdinalIgnoreCase))
				{
					return allowed;
				}
			}
			throw new ArgumentException("Unsupported operator: " + operatorType, "operatorType");
		}
	#endregion
	}
}
