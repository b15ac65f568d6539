/*
 * Reads and writes rows of the CustomerOrders table as CustomerOrder objects through static
 * methods, each opening its own DataConnection connection, running one statement and disposing the
 * connection at the end of the using block. Query results go row by row through ToObject and then
 * through LoadObjects or LoadObject, which hand each object back unchanged in a fresh list.
 * Filters take the column name from a CustomerOrderFields member and optional comparison text from
 * CheckOperator, with the compared value bound as a parameter. Insert, Update and Delete return
 * true when at least one row is affected, and Insert also writes the new identity back to the
 * object.
 */
#region Using Directives
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
#endregion

namespace NorlaVio.DataAccessLayer
{
	public class CustomerOrders : DataAccessObject
	{
		/// <summary>
		/// Table and column names used to build every statement and to index the reader in
		/// ToObject; each must match the database column name exactly.
		/// </summary>
		static string _tableName = "CustomerOrders";
		static string _ID = "ID";
		static string _OrderNum = "OrderNum";
		static string _OrderDate = "OrderDate";
		static string _Amount = "Amount";
		static string _CustomerID = "CustomerID";
		static string _ProjectID = "ProjectID";
		static string _JobID = "JobID";
		static string _Comments = "Comments";

		/// <summary>
		/// Returns all orders in the order the server sends them; an empty table gives an empty
		/// list.
		/// </summary>
		public static List<CustomerOrder> SelectAll()
		{
			List<CustomerOrder> customerOrders = new List<CustomerOrder>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrders.Add(ToObject(reader));
            }
			return LoadObjects(customerOrders);  
		}

		/// <summary>
		/// Overwrites the fresh object with every row read, so if there are duplicates the last one
		/// stays. Returns null unless the resulting ID is above zero.
		/// </summary>
		public static CustomerOrder SelectById(int id)
		{
			CustomerOrder customerOrder = new CustomerOrder();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", id);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrder = ToObject(reader);
            }
            if (customerOrder.ID > 0)
                return LoadObject(customerOrder);
            else
                return null;
		}

		public static List<CustomerOrder> SelectBy(CustomerOrderFields fieldName, object value)
		{
			List<CustomerOrder> customerOrders = new List<CustomerOrder>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrders.Add(ToObject(reader));
            }
			return LoadObjects(customerOrders);
		}

		public static List<CustomerOrder> SelectBy(CustomerOrderFields fieldName, string operatorType, object value)
		{
			List<CustomerOrder> customerOrders = new List<CustomerOrder>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrders.Add(ToObject(reader));
            }
			return LoadObjects(customerOrders);  
		}

		/// <summary>
		/// Adds ORDER BY on the sortField column with no direction, so rows come back in ascending
		/// order.
		/// </summary>
		public static List<CustomerOrder> SelectBy(CustomerOrderFields fieldName, object value, CustomerOrderFields sortField)
		{
			List<CustomerOrder> customerOrders = new List<CustomerOrder>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrders.Add(ToObject(reader));
            }
			return LoadObjects(customerOrders);  
		}

		/// <summary>
		/// Combines the CheckOperator comparison with the same ascending sort.
		/// </summary>
		public static List<CustomerOrder> SelectBy(CustomerOrderFields fieldName, string operatorType, object value, CustomerOrderFields sortField)
		{
			List<CustomerOrder> customerOrders = new List<CustomerOrder>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerOrders.Add(ToObject(reader));
            }
			return LoadObjects(customerOrders);  
		}

		public static bool Insert(ref CustomerOrder customerorder)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "INSERT INTO " + _tableName + " (" + _OrderNum + ", " + _OrderDate + ", " + _Amount + ", " + _CustomerID + ", " + _ProjectID + ", " + _JobID + ", " + _Comments + ") VALUES (@OrderNum, @OrderDate, @Amount, @CustomerID, @ProjectID, @JobID, @Comments) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "OrderNum", customerorder.OrderNum);
                AddParameter(cm, "OrderDate", customerorder.OrderDate);
                AddParameter(cm, "Amount", customerorder.Amount);
                AddParameter(cm, "CustomerID", customerorder.CustomerID);
                AddParameter(cm, "ProjectID", customerorder.ProjectID);
                AddParameter(cm, "JobID", customerorder.JobID);
                AddParameter(cm, "Comments", customerorder.Comments);
                AddParameter(cm, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Kept before execution so the output value can be read after ExecuteNonQuery; the
                // unboxing cast to int throws if the value is not an int.
                IDataParameter idParam = (IDataParameter)cm.Parameters["ID"];
                cn.Open();
                result = cm.ExecuteNonQuery();
                customerorder.ID = (int)idParam.Value;
            }
            return result > 0;
		}

		/// <summary>
		/// Rewrites all seven data columns of the row with the matching ID, so the object must
		/// carry every current value. Returns false when no row has that ID.
		/// </summary>
		public static bool Update(CustomerOrder customerorder)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "UPDATE " + _tableName + " SET " + _OrderNum + "=@OrderNum, " + _OrderDate + "=@OrderDate, " + _Amount + "=@Amount, " + _CustomerID + "=@CustomerID, " + _ProjectID + "=@ProjectID, " + _JobID + "=@JobID, " + _Comments + "=@Comments WHERE " + _ID + "=@ID";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", customerorder.ID);
                AddParameter(cm, "OrderNum", customerorder.OrderNum);
                AddParameter(cm, "OrderDate", customerorder.OrderDate);
                AddParameter(cm, "Amount", customerorder.Amount);
                AddParameter(cm, "CustomerID", customerorder.CustomerID);
                AddParameter(cm, "ProjectID", customerorder.ProjectID);
                AddParameter(cm, "JobID", customerorder.JobID);
                AddParameter(cm, "Comments", customerorder.Comments);
                cn.Open();
                result = cm.ExecuteNonQuery();
            }
            return result > 0;
		}

		/// <summary>
		/// Deletes by ID only, ignoring every other field; returns false when no row matched.
		/// </summary>
		public static bool Delete(CustomerOrder customerorder)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", customerorder.ID);
                cn.Open();
                result = cm.ExecuteNonQuery();
            }
            return result > 0;
		}

		/// <summary>
		/// Builds an order from the current row. A DBNull ID makes int.Parse throw, while a DBNull
		/// in any other column leaves that property at its default. OrderDate and Amount are parsed
		/// back from their string form, so both the ToString call and the Parse call use the
		/// thread's current culture. For instance, an Amount of 12.50 becomes "12.50" under a
		/// culture that uses a period as decimal separator and parses back to 12.50.
		/// </summary>
		static CustomerOrder ToObject(IDataReader reader)
		{
			CustomerOrder customerorder = new CustomerOrder();

			customerorder.ID = int.Parse(reader[_ID].ToString());
			if (reader[_OrderNum] != DBNull.Value)
				customerorder.OrderNum = reader[_OrderNum].ToString();
			if (reader[_OrderDate] != DBNull.Value)
				customerorder.OrderDate = DateTime.Parse(reader[_OrderDate].ToString());
			if (reader[_Amount] != DBNull.Value)
				customerorder.Amount = decimal.Parse(reader[_Amount].ToString());
			if (reader[_CustomerID] != DBNull.Value)
				customerorder.CustomerID = int.Parse(reader[_CustomerID].ToString());
			if (reader[_ProjectID] != DBNull.Value)
				customerorder.ProjectID = int.Parse(reader[_ProjectID].ToString());
			if (reader[_JobID] != DBNull.Value)
				customerorder.JobID = int.Parse(reader[_JobID].ToString());
			if (reader[_Comments] != DBNull.Value)
				customerorder.Comments = reader[_Comments].ToString();

			return customerorder;
		}

		/// <summary>
		/// Returns its argument unchanged; it is the per-object step that SelectById and
		/// LoadObjects apply before returning.
		/// </summary>
		static CustomerOrder LoadObject(CustomerOrder customerorder)
		{
			return customerorder;
		}

		/// <summary>
		/// Copies the list in order through LoadObject into a new list, which is the list callers
		/// receive.
		/// </summary>
		static List<CustomerOrder> LoadObjects(List<CustomerOrder> customerorders)
		{
			List<CustomerOrder> customerorderObjects = new List<CustomerOrder>();
			foreach (CustomerOrder customerorder in customerorders)
				customerorderObjects.Add(LoadObject(customerorder));
			return customerorderObjects;
		}
	}
}
