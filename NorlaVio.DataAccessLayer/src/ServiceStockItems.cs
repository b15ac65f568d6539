/*
 * Reads and writes rows of the ServiceStockItems table, each pairing a ServiceTemplateID and a
 * StockItemID with a QtyRequired. Every method opens its own connection from DataConnection inside
 * a using block, builds SQL text from the column-name fields, binds values through AddParameter,
 * and runs the command. Reads turn each row into a ServiceStockItem with ToObject while the
 * connection is still open, then pass the result through LoadObjects or LoadObject after it
 * closes. Insert writes the generated key back into the caller's object, and Update and Delete
 * find the row by that key.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion

namespace NorlaVio.DataAccessLayer
{
	public class ServiceStockItems : DataAccessObject
	{
		#region Members
		/// <summary>
		/// The table name and the column names below are spliced into every SQL string and used as
		/// reader keys in ToObject, so each must match the database column exactly.
		/// </summary>
		private static string _tableName = "ServiceStockItems";

		private static string _ID = "ID";
		private static string _ServiceTemplateID = "ServiceTemplateID";
		private static string _StockItemID = "StockItemID";
		private static string _QtyRequired = "QtyRequired";
		
		#endregion
		
		#region SelectAll
		/// <summary>
		/// Returns every row with no filter or ordering, so rows come in whatever order the
		/// database yields; an empty table gives an empty list.
		/// </summary>
		public static List<ServiceStockItem> SelectAll()
		{
			List<ServiceStockItem> servicestockitems = new List<ServiceStockItem>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName 
                                                ;

				IDbCommand command = DataConnection.Command(connection, sql);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// The list is filled before the using block ends because the reader depends on the
				// open connection.
				while (reader.Read())
				{
					servicestockitems.Add(ToObject(reader));
				}                
			}
            return LoadObjects(servicestockitems);
		}

		#endregion
		
		#region SelectByKeyField
		/// <summary>
		/// Returns null when no row has the given ID.
		/// </summary>
		public static ServiceStockItem SelectById(int id)
		{
            ServiceStockItem servicestockitem = new ServiceStockItem();
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);																					 									
																											
				IDbCommand command = DataConnection.Command(connection, sql);
				
                AddParameter(command, "ID", id);
				
				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// If more than one row matched, each one overwrites the one before and only the
				// final row is kept.
				while (reader.Read())
				{
					servicestockitem = ToObject(reader);
				}              
			}

            // A fresh ServiceStockItem stands for "not found": when no row was read, its ID is
            // never set from the database, so the ID > 0 test turns a missing row into null. A
            // stored row with an ID of zero or below would also come back as null.
            if (servicestockitem.ID > 0)
            {
                return LoadObject(servicestockitem);
            }

            return null;
		}


		#endregion

        #region SelectBy
        /// <summary>
        /// Selects the ServiceStockItems by the specified field.
        /// </summary>
        /// <param name="fieldName">The field name.</param>
        /// <param name="value">The value.</param>
        /// <returns>ServiceStockItem list.</returns>
        public static List<ServiceStockItem> SelectBy(Constants.ServiceStockItemFields fieldName, object value)
		{
            // Equality filter: the enum member's name becomes the column name in the WHERE clause,
            // so each ServiceStockItemFields name must match a column, and the operator text
            // placed between them comes from CheckOperator.
            string operatorType = "=";
			List<ServiceStockItem> servicestockitems = new List<ServiceStockItem>();
			
			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName +
					" WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";	
				
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);
			
				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					servicestockitems.Add(ToObject(reader));
				}              
			}
            return LoadObjects(servicestockitems);
		}

        /// <summary>
        /// Same as the overload above, but the caller's operatorType is passed through
        /// CheckOperator instead of a fixed equals sign.
        /// </summary>
        public static List<ServiceStockItem> SelectBy(Constants.ServiceStockItemFields fieldName, string operatorType, object value)
        {
            List<ServiceStockItem> servicestockitems = new List<ServiceStockItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    servicestockitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(servicestockitems);
        }

        /// <summary>
        /// Adds an ORDER BY on sortField's enum name, which, like fieldName, must match a column
        /// name.
        /// </summary>
        public static List<ServiceStockItem> SelectBy(Constants.ServiceStockItemFields fieldName, object value, Constants.ServiceStockItemFields sortField)
        {
            string operatorType = "=";
            List<ServiceStockItem> servicestockitems = new List<ServiceStockItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    servicestockitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(servicestockitems);
        }

        /// <summary>
        /// Combines a caller-chosen operator with the ORDER BY clause.
        /// </summary>
        public static List<ServiceStockItem> SelectBy(Constants.ServiceStockItemFields fieldName, string operatorType, object value, Constants.ServiceStockItemFields sortField)
        {
            List<ServiceStockItem> servicestockitems = new List<ServiceStockItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    servicestockitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(servicestockitems);
        }
        #endregion
        
        #region Insert
        /// <summary>
        /// Inserts a row and writes its new identity into the caller's object; returns true when
        /// the INSERT affected a row.
        /// </summary>
        public static bool Insert(ref ServiceStockItem servicestockitem)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// SCOPE_IDENTITY in the same batch returns the identity generated by this INSERT,
				// and it is sent back through the output parameter ID, which is why the ID column
				// itself is not in the column list.
				string sql = "INSERT INTO " + _tableName + " " + 
						" (" + _ServiceTemplateID + ", " +  _StockItemID + ", " +  _QtyRequired + ")" + 
                        " VALUES (@ServiceTemplateID, @StockItemID, @QtyRequired) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ServiceTemplateID", servicestockitem.ServiceTemplateID);
				AddParameter(command, "StockItemID", servicestockitem.StockItemID);
				AddParameter(command, "QtyRequired", servicestockitem.QtyRequired);
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

				// The parameter is kept so its value can be read after execution; the output value
				// is filled only once ExecuteNonQuery has run, so the read must come after that
				// call.
				IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
				
				connection.Open();

				result = command.ExecuteNonQuery();

				servicestockitem.ID = (int)idParameter.Value;
			}

			return result > 0;
		}


		#endregion

		#region Update
		/// <summary>
		/// Overwrites all three data columns of the row whose ID matches; returns false when no row
		/// has that ID.
		/// </summary>
		public static bool Update(ServiceStockItem servicestockitem)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " " + 
						"SET " + _ServiceTemplateID + "=@ServiceTemplateID, " + 
						_StockItemID + "=@StockItemID, " + 
						_QtyRequired + "=@QtyRequired" + 
						" WHERE " + _ID + "=@ID";

				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "ID", servicestockitem.ID);
				AddParameter(command, "ServiceTemplateID", servicestockitem.ServiceTemplateID);
				AddParameter(command, "StockItemID", servicestockitem.StockItemID);
				AddParameter(command, "QtyRequired", servicestockitem.QtyRequired);
				
				connection.Open();

				result = command.ExecuteNonQuery();
			}

			return result > 0;
		}


		#endregion
		
		#region Delete
		/// <summary>
		/// Only the ID of the passed object is used; returns false when no row had that ID.
		/// </summary>
		public static bool Delete(ServiceStockItem servicestockitem)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{					
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);	
				
				IDbCommand command = DataConnection.Command(connection, sql);

                AddParameter(command, "ID", servicestockitem.ID);
				
				connection.Open();

				result = command.ExecuteNonQuery();
			    }

            return result > 0;
		}


        #endregion

        #region To Object

		/// <summary>
		/// ID is parsed without a DBNull check, so every row must have an ID; the other columns are
		/// assigned only when not null, leaving the new object's defaults otherwise. Values go
		/// through ToString and Parse, so a QtyRequired of 2.5 becomes the text 2.5 and then 2.5m
		/// again under the same culture.
		/// </summary>
		private static ServiceStockItem ToObject(IDataReader reader)
		{
			ServiceStockItem servicestockitem = new ServiceStockItem();

			servicestockitem.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ServiceTemplateID] != DBNull.Value)
			{
				servicestockitem.ServiceTemplateID = int.Parse(reader[_ServiceTemplateID].ToString());
			}

			if (reader[_StockItemID] != DBNull.Value)
			{
				servicestockitem.StockItemID = int.Parse(reader[_StockItemID].ToString());
			}

			if (reader[_QtyRequired] != DBNull.Value)
			{
				servicestockitem.QtyRequired = decimal.Parse(reader[_QtyRequired].ToString());
			}


			return servicestockitem;
		}

        #endregion

        #region Loaded objects

        /// <summary>
        /// Returns the same instance unchanged; every select result passes through it, so a change
        /// here reaches all of them.
        /// </summary>
        private static ServiceStockItem LoadObject(ServiceStockItem servicestockitem)
        {
            return servicestockitem;
        }

        /// <summary>
        /// Builds a new list holding the result of LoadObject for each item, in the same order.
        /// </summary>
        private static List<ServiceStockItem> LoadObjects(List<ServiceStockItem> servicestockitems)
        {
            List<ServiceStockItem> servicestockitemCollection = new List<ServiceStockItem>();

            foreach (ServiceStockItem servicestockitem in servicestockitems)
            {
                servicestockitemCollection.Add(LoadObject(servicestockitem));
            }

            return servicestockitemCollection;
        }

        #endregion
	}
}
