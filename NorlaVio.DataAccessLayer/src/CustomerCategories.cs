/*
 * Maps rows of the CustomerCategory table to CustomerCategory objects and back, using static
 * methods that each open their own connection from DataConnection, run one SQL statement and
 * dispose the connection when the using block ends. Reads go row by row through ToObject, which
 * turns the current reader row into an object, and then through LoadObjects or LoadObject, which
 * hand each object back unchanged. Fixed column names come from the static string fields. The
 * filter overloads take column names from CustomerCategoryFields member names and comparison text
 * from CheckOperator, and bind the compared values as parameters. Writes report success as "at
 * least one row affected".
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
	public class CustomerCategories : DataAccessObject
	{
		/// <summary>
		/// Table and column names spliced into every SQL string and also used to index the reader
		/// in ToObject, so each must match the database name exactly.
		/// </summary>
		static string _tableName = "CustomerCategory";
		static string _ID = "ID";
		static string _Description = "Description";
		static string _CustomerType = "CustomerType";

		/// <summary>
		/// Returns every row in the order the server sends them; an empty table gives an empty
		/// list, not null.
		/// </summary>
		public static List<CustomerCategory> SelectAll()
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);  
		}

		/// <summary>
		/// Starts from a fresh object and overwrites it with each row read, so if several rows
		/// match, the last one read wins. Null is returned unless the final object has an ID above
		/// zero, so a stored row whose ID is 0 or below is also reported as not found.
		/// </summary>
		public static CustomerCategory SelectById(int id)
		{
			CustomerCategory customerCategory = new CustomerCategory();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", id);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategory = ToObject(reader);
            }
            if (customerCategory.ID > 0)
                return LoadObject(customerCategory);
            else
                return null;
		}

		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName, object value)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);
		}

		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName, string operatorType, object value)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);  
		}

		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName1, string operatorType1, object value1, CustomerCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value1", value1);
                AddParameter(cm, "@value2", value2);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);
		}

		/// <summary>
		/// joinOperand is inserted verbatim between the two conditions, so it must itself be valid
		/// SQL, such as AND or OR.
		/// </summary>
		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, CustomerCategoryFields fieldName2, string operatorType2, object value2)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value1", value1);
                AddParameter(cm, "@value2", value2);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);
		}

		/// <summary>
		/// With two join operands, SQL precedence applies rather than left-to-right reading: AND
		/// binds tighter than OR. So joinOperand1 "OR" with joinOperand2 "AND" means condition1 OR
		/// (condition2 AND condition3). The extra spaces in the built string do not affect the
		/// query.
		/// </summary>
		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, CustomerCategoryFields fieldName2, string operatorType2, object value2, string joinOperand2, CustomerCategoryFields fieldName3, string operatorType3, object value3)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value1", value1);
                AddParameter(cm, "@value2", value2);
                AddParameter(cm, "@value3", value3);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);
		}

		/// <summary>
		/// Applies an equality filter plus ORDER BY on the sortField column name; no direction is
		/// given, so the server sorts ascending.
		/// </summary>
		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName, object value, CustomerCategoryFields sortField)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);  
		}

		/// <summary>
		/// Combines the CheckOperator comparison with the same ascending sort on sortField.
		/// </summary>
		public static List<CustomerCategory> SelectBy(CustomerCategoryFields fieldName, string operatorType, object value, CustomerCategoryFields sortField)
		{
			List<CustomerCategory> customerCategorys = new List<CustomerCategory>();

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "@value", value);
                cn.Open();
                IDataReader reader = cm.ExecuteReader();
                while (reader.Read())
                    customerCategorys.Add(ToObject(reader));
            }
			return LoadObjects(customerCategorys);  
		}

		public static bool Insert(ref CustomerCategory customercategor)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "INSERT INTO " + _tableName + " (" + _Description + ", " + _CustomerType + ") VALUES (@Description, @CustomerType) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "Description", customercategor.Description);
                AddParameter(cm, "CustomerType", customercategor.CustomerType);
                AddParameter(cm, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The output parameter is looked up before execution so its Value can be read once
                // ExecuteNonQuery has filled it. The unboxing cast to int after the call throws if
                // Value is not an int.
                IDataParameter idParam = (IDataParameter)cm.Parameters["ID"];
                cn.Open();
                result = cm.ExecuteNonQuery();
                customercategor.ID = (int)idParam.Value;
            }
            // result is the affected-row count, so true means the row was written; by this point
            // the new ID has already been set on the passed object.
            return result > 0;
		}

		/// <summary>
		/// Overwrites both data columns of the row whose ID matches, so callers must pass the
		/// complete object and not just the changed value. Returns false when no row has that ID.
		/// </summary>
		public static bool Update(CustomerCategory customercategor)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _CustomerType + "=@CustomerType WHERE " + _ID + "=@ID";
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", customercategor.ID);
                AddParameter(cm, "Description", customercategor.Description);
                AddParameter(cm, "CustomerType", customercategor.CustomerType);
                cn.Open();
                result = cm.ExecuteNonQuery();
            }
            return result > 0;
		}

		/// <summary>
		/// Only the ID of the passed object is used; its Description and CustomerType are ignored.
		/// </summary>
		public static bool Delete(CustomerCategory customercategor)
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                AddParameter(cm, "ID", customercategor.ID);
                cn.Open();
                result = cm.ExecuteNonQuery();
            }
            return result > 0;
		}

		/// <summary>
		/// Removes every row with no filter. Returns false when the table was already empty,
		/// because zero rows are affected.
		/// </summary>
		public static bool DeleteAll()
		{
			int result = 0;

            using (IDbConnection cn = DataConnection.Connection())
            {
                string cmdText = "DELETE FROM " + _tableName;
                IDbCommand cm = DataConnection.Command(cn, cmdText);
                cn.Open();
                result = cm.ExecuteNonQuery();
            }
            return result > 0;
		}

		/// <summary>
		/// Copies the current reader row into a new object. ID is required, since a DBNull ID turns
		/// into an empty string and int.Parse throws. A DBNull in any other column leaves that
		/// property at the object's default. Values pass through their string form, so a
		/// CustomerType of 3 is read as "3" and parsed back to 3.
		/// </summary>
		static CustomerCategory ToObject(IDataReader reader)
		{
			CustomerCategory customercategor = new CustomerCategory();

			customercategor.ID = int.Parse(reader[_ID].ToString());
			if (reader[_Description] != DBNull.Value)
				customercategor.Description = reader[_Description].ToString();
			if (reader[_CustomerType] != DBNull.Value)
				customercategor.CustomerType = int.Parse(reader[_CustomerType].ToString());

			return customercategor;
		}

		/// <summary>
		/// Returns its argument unchanged; it is the per-object step that SelectById and
		/// LoadObjects apply before handing results back.
		/// </summary>
		static CustomerCategory LoadObject(CustomerCategory customercategor)
		{
			return customercategor;
		}

		/// <summary>
		/// Builds a new list by passing each element through LoadObject in the same order. Callers
		/// receive this new list, not the one filled from the reader.
		/// </summary>
		static List<CustomerCategory> LoadObjects(List<CustomerCategory> customercategors)
		{
			List<CustomerCategory> customercategorObjects = new List<CustomerCategory>();
			foreach (CustomerCategory customercategor in customercategors)
				customercategorObjects.Add(LoadObject(customercategor));
			return customercategorObjects;
		}
	}
}
