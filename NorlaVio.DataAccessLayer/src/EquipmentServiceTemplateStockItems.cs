namespace NorlaVio.DataAccessLayer
{
  using System;
  using System.Collections.Generic;
  using System.Data;
  using System.Data.SqlClient;

  using NorlaVio.BusinessEntities;

  /// <summary>
  /// Static data access for the EquipmentServiceTemplateStockItems table, where each row links a
  /// service template to a stock item with a quantity. Every method opens its own connection, and
  /// the using block closes it before the method returns.
  /// </summary>
  public class EquipmentServiceTemplateStockItems : DataAccessObject
  {
        /// <summary>
        /// These names are both the SQL column names and the keys used to read columns in ToObject,
        /// so renaming a column in the table requires changing it here.
        /// </summary>
        private static string _tableName = "EquipmentServiceTemplateStockItems";
        private static string _ID = "ID";
        private static string _ServiceTemplateID = "ServiceTemplateID";
        private static string _StockItemID = "StockItemID";
        private static string _Qty = "Qty";

        /// <summary>
        /// Gets all of the EquipmentServiceTemplateStockItem objects.
        /// </summary>
        /// <returns>All of the EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectAll()
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               // SELECT * works here because ToObject reads columns by name, so extra columns in
               // the table are ignored. A column that ToObject reads must still exist, or the
               // reader will throw.
               string queryText = "SELECT * FROM " + 
                     _tableName;
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               conn.Open();
               // All rows are read while the connection is still open. Rows cannot be read after
               // the using block closes the connection.
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            // LoadObjects returns a new list that holds the same entity instances, so changes to
            // an entity are visible through both lists.
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on its ID.
        /// </summary>
        /// <param name="id">The ID of the object</param>
        /// <returns>The matching EquipmentServiceTemplateStockItem object</returns>
        public static EquipmentServiceTemplateStockItem SelectById(int id)
        {
            EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem = new EquipmentServiceTemplateStockItem();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "ID", id);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                  // ID is the key, so at most one row is expected here.
                  equipmentservicetemplatestockitem = ToObject(reader);
               }
            }
            // If no row was read, the object is still the one built at the start of the method. A
            // non-positive ID marks that case, and the method returns null instead of an empty
            // object. If the query matched more than one row, the last row read would win.
            if (equipmentservicetemplatestockitem.ID > 0)
               return EquipmentServiceTemplateStockItems.LoadObject(equipmentservicetemplatestockitem);
            else
               return null;
        }

        /// <summary>
        /// Gets an object from the database based on a single criteria.
        /// </summary>
        /// <param name="fieldName">The field to base the search upon</param>
        /// <param name="value">The value of the field to match</param>
        /// <returns>A list of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName, object value)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName.ToString() + " = @value";
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               // The filter value is always sent as a parameter, so its type and any quoting are
               // handled by the provider and not by string building.
               AddParameter(cmd, "@value", value);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on a single criteria and an *operator*.
        /// </summary>
        /// <param name="fieldName">The field to base the search upon</param>
        /// <param name="operatorType">The type of operator for the where clause</param>
        /// <param name="value">The value of the field to match</param>
        /// <returns>A list of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName, string operatorType, object value)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "@value", value);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on two criteria separated by an *and*.
        /// </summary>
        /// <param name="fieldName1">The first field in the criteria</param>
        /// <param name="operatorType1">The first type of operator for the where clause</param>
        /// <param name="value1">The first value of the field to match</param>
        /// <param name="fieldName2">The second field in the criteria</param>
        /// <param name="operatorType2">The second type of operator for the where clause</param>
        /// <param name="value2">The second value of the field to match</param>
        /// <returns>A collection of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName1, string operatorType1, object value1, Constants.EquipmentServiceTemplateStockItemFields fieldName2, string operatorType2, object value2)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " +
                     fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               // The parameter names must match the @value1 and @value2 placeholders in the query
               // text.
               AddParameter(cmd, "@value1", value1);
               AddParameter(cmd, "@value2", value2);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on two criteria separated by an *operator*.
        /// </summary>
        /// <param name="fieldName1">The first field in the criteria</param>
        /// <param name="operatorType1">The first type of operator for the where clause</param>
        /// <param name="value1">The first value of the field to match</param>
        /// <param name="joinOperand">The *and* or *or* join operand for the two where clauses</param>
        /// <param name="fieldName2">The second field in the criteria</param>
        /// <param name="operatorType2">The second type of operator for the where clause</param>
        /// <param name="value2">The second value of the field to match</param>
        /// <returns>A collection of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.EquipmentServiceTemplateStockItemFields fieldName2, string operatorType2, object value2)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " +
                     fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "@value1", value1);
               AddParameter(cmd, "@value2", value2);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on the three criteria separated by *operators*.
        /// </summary>
        /// <param name="fieldName1">The first field in the criteria</param>
        /// <param name="operatorType1">The first type of operator for the where clause</param>
        /// <param name="value1">The first value of the field to match</param>
        /// <param name="joinOperand1">The first *and* or *or* join operand for the two where clauses</param>
        /// <param name="fieldName2">The second field in the criteria</param>
        /// <param name="operatorType2">The second type of operator for the where clause</param>
        /// <param name="value2">The second value of the field to match</param>
        /// <param name="joinOperand2">The second *and* or *or* join operand for the two where clauses</param>
        /// <param name="fieldName3">The third field in the criteria</param>
        /// <param name="operatorType3">The third type of operator for the where clause</param>
        /// <param name="value3">The third value of the field to match</param>
        /// <returns>A collection of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.EquipmentServiceTemplateStockItemFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.EquipmentServiceTemplateStockItemFields fieldName3, string operatorType3, object value3)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " +
                     fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " +
                     fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "@value1", value1);
               AddParameter(cmd, "@value2", value2);
               // The three values are bound to @value1, @value2 and @value3 in the order the
               // criteria appear in the query.
               AddParameter(cmd, "@value3", value3);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on a single criteria and sorts the results by a field.
        /// </summary>
        /// <param name="fieldName">The field to base the search upon</param>
        /// <param name="value">The value of the field to match</param>
        /// <param name="sortField">The field to sort the results by</param>
        /// <returns>A list of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName, object value, Constants.EquipmentServiceTemplateStockItemFields sortField)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName.ToString() + " = @value ORDER BY " + 
                     sortField.ToString();
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "@value", value);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }

        /// <summary>
        /// Gets an object from the database based on a single criteria and sorts the results by a field.
        /// </summary>
        /// <param name="fieldName">The field to base the search upon</param>
        /// <param name="operatorType">The type of operator for the where clause</param>
        /// <param name="value">The value of the field to match</param>
        /// <param name="sortField">The field to sort the results by</param>
        /// <returns>A list of EquipmentServiceTemplateStockItem objects</returns>
        public static List<EquipmentServiceTemplateStockItem> SelectBy(Constants.EquipmentServiceTemplateStockItemFields fieldName, string operatorType, object value, Constants.EquipmentServiceTemplateStockItemFields sortField)
        {
            List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems = new List<EquipmentServiceTemplateStockItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
               string queryText = "SELECT * FROM " + 
                     _tableName + " WHERE " + 
                     fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + 
                     sortField.ToString();
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "@value", value);
               conn.Open();
               IDataReader reader = cmd.ExecuteReader();
               while (reader.Read())
               {
                   equipmentservicetemplatestockitems.Add(ToObject(reader));
               }
            }
            return EquipmentServiceTemplateStockItems.LoadObjects(equipmentservicetemplatestockitems);
        }


        /// <summary>
        /// Inserts an object into the database.
        /// </summary>
        /// <param name="equipmentservicetemplatestockitem">The EquipmentServiceTemplateStockItem to be inserted</param>
        /// <returns>True if the operation is successful</returns>
        public static bool Insert(ref EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The INSERT and the SET run as one batch on one command, so SCOPE_IDENTITY()
                // returns the identity created by this INSERT and not one created by a trigger or
                // another session.
                string queryText = "INSERT INTO " + 
                        _tableName + " (" + 
                        _ServiceTemplateID + ", " + 
                        _StockItemID + ", " + 
                        _Qty + ") VALUES (" + 
                        "@ServiceTemplateID, @StockItemID, @Qty) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, queryText);
                AddParameter(cmd, "ServiceTemplateID", equipmentservicetemplatestockitem.ServiceTemplateID);
                AddParameter(cmd, "StockItemID", equipmentservicetemplatestockitem.StockItemID);
                AddParameter(cmd, "Qty", equipmentservicetemplatestockitem.Qty);
                // The ID parameter is output only and starts with no value. Its Int32 type makes
                // the numeric result of SCOPE_IDENTITY() arrive as an int.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The lookup uses the same name string that was passed to AddParameter, so
                // renaming the parameter in one place means renaming it in the other.
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // An output parameter holds its value only after ExecuteNonQuery has finished, so
                // this read must stay after the execute. The new key is written back through the
                // ref argument, which means the caller's object carries its database ID after a
                // successful insert.
                equipmentservicetemplatestockitem.ID = (int)outputID.Value;
            }
            // The row count comes from the INSERT alone, because the SET statement adds no rows. A
            // successful insert therefore returns true.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Updates the database with the matching object.
        /// </summary>
        /// <param name="equipmentservicetemplatestockitem">The EquipmentServiceTemplateStockItem to be updated</param>
        /// <returns>True if the operation is successful</returns>
        public static bool Update(EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Every non-key column is overwritten from the entity, so a caller that changes
                // one field must supply the current values of the others.
                string queryText = "UPDATE " + 
                     _tableName + " SET " +
                     _ServiceTemplateID + "=@ServiceTemplateID, " +
                     _StockItemID + "=@StockItemID, " +
                     _Qty + "=@Qty WHERE " +
                     _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, queryText);
                // The parameter order here differs from the order in the query text. That is fine
                // because the parameters are matched by name.
                AddParameter(cmd, "ID", equipmentservicetemplatestockitem.ID);
                AddParameter(cmd, "ServiceTemplateID", equipmentservicetemplatestockitem.ServiceTemplateID);
                AddParameter(cmd, "StockItemID", equipmentservicetemplatestockitem.StockItemID);
                AddParameter(cmd, "Qty", equipmentservicetemplatestockitem.Qty);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            // A return of false means no row had this ID. It is not an exception.
            return rowsAffected > 0;
        }


        /// <summary>
        /// Deletes the matching object from the database.
        /// </summary>
        /// <param name="equipmentservicetemplatestockitem">The EquipmentServiceTemplateStockItem to be deleted</param>
        /// <returns>True if the operation is successful</returns>
        public static bool Delete(EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
               // Only the ID of the supplied entity is used. Its other fields do not affect which
               // row is deleted.
               string queryText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
               IDbCommand cmd = DataConnection.Command(conn, queryText);
               AddParameter(cmd, "ID", equipmentservicetemplatestockitem.ID);
               conn.Open();
               rowsAffected = cmd.ExecuteNonQuery();
            }
            // A return of false means no row had this ID, for example because it was already
            // deleted.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Converts the current row of the DataReader to an EquipmentServiceTemplateStockItem.
        /// </summary>
        /// <param name="reader">The DataReader to be used</param>
        /// <returns>An EquipmentServiceTemplateStockItem with the values set for the current row</returns>
        private static EquipmentServiceTemplateStockItem ToObject(IDataReader reader)
        {
            EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem = new EquipmentServiceTemplateStockItem();
            // ID is parsed with no DBNull check, so a NULL ID would make int.Parse throw on the
            // empty string. The other columns are checked for DBNull and left at the entity's
            // defaults when they are NULL.
            equipmentservicetemplatestockitem.ID = int.Parse(reader[_ID].ToString());
            if (reader[_ServiceTemplateID] != System.DBNull.Value)
               equipmentservicetemplatestockitem.ServiceTemplateID = int.Parse(reader[_ServiceTemplateID].ToString());
            if (reader[_StockItemID] != System.DBNull.Value)
               equipmentservicetemplatestockitem.StockItemID = int.Parse(reader[_StockItemID].ToString());
            if (reader[_Qty] != System.DBNull.Value)
               equipmentservicetemplatestockitem.Qty = decimal.Parse(reader[_Qty].ToString());
            return equipmentservicetemplatestockitem;
        }

        /// <summary>
        /// Loads the lazy loaded properties for the supplied EquipmentServiceTemplateStockItem.
        /// </summary>
        /// <param name="equipmentservicetemplatestockitem">The EquipmentServiceTemplateStockItem whose properties are to be loaded</param>
        /// <returns>The EquipmentServiceTemplateStockItem with its properties loaded</returns>
        private static EquipmentServiceTemplateStockItem LoadObject(EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
        {
            // This returns the same instance that was passed in. The returned object is the
            // caller's object, not a separate copy.
            return equipmentservicetemplatestockitem;
        }

        /// <summary>
        /// Loads the lazy loaded properties for the supplied collection of EquipmentServiceTemplateStockItems.
        /// </summary>
        /// <param name="equipmentservicetemplatestockitems">The collection of EquipmentServiceTemplateStockItem objects</param>
        /// <returns>The collection of EquipmentServiceTemplateStockItem objects with all properties loaded</returns>
        private static List<EquipmentServiceTemplateStockItem> LoadObjects(List<EquipmentServiceTemplateStockItem> equipmentservicetemplatestockitems)
        {
            // The result is a new list with one entry for each input entity, in the same order. An
            // empty input gives an empty list.
            List<EquipmentServiceTemplateStockItem> copy = new List<EquipmentServiceTemplateStockItem>();
            foreach (EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem in equipmentservicetemplatestockitems)
            {
                copy.Add(LoadObject(equipmentservicetemplatestockitem));
            }
            return copy;
        }

  }
}
