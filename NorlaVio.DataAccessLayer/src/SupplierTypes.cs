/*
 * Maps rows of the SupplierType table to SupplierType entities and back, using the same
 * connection-per-call pattern as SWMS. Each call opens a connection in a using block, binds values
 * as parameters, reads or executes, and lets the block dispose the connection. Select methods
 * convert rows with ToObject and pass them through LoadObjects or LoadObject. Insert, Update and
 * Delete report whether at least one row was affected. Only two columns are handled: ID and
 * Description.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using System.Data;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    public class SupplierTypes : DataAccessObject
    {
        /// <summary>
        /// The table is named SupplierType while the class is SupplierTypes. These strings are used
        /// in SQL and as reader keys, so they must match the database.
        /// </summary>
        private static string _tableName = "SupplierType"; 
        private static string _ID = "ID";
        private static string _Description = "Description";
      

        /// <summary>
        /// Returns all rows with no ORDER BY; an empty table gives an empty list.
        /// </summary>
        public static List<SupplierType> SelectAll()
        {
            List<SupplierType> listSupplierTypes = new List<SupplierType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
               
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    // ToObject is called through the class name here, which resolves to the same
                    // private method that SelectById calls unqualified.
                    listSupplierTypes.Add(SupplierTypes.ToObject(reader));
                }
            }

            return LoadObjects(listSupplierTypes);
        }


        /// <summary>
        /// Keeps the last row read. Returns null unless the mapped ID is above zero, which also
        /// covers the case where no row matched and the new entity stayed as constructed.
        /// </summary>
        public static SupplierType SelectById(int id)
        {
            SupplierType suppliertype = new SupplierType();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);

                DataAccessObject.AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    suppliertype = ToObject(reader);
                }
            }
            if (suppliertype.ID > 0)
                return LoadObject(suppliertype);
            else
                return null;
        }

        /// <summary>
        /// Filters on equality. The enum member name is used as the column name, so the
        /// SupplierTypeFields members used here must match columns of SupplierType.
        /// </summary>
        public static List<SupplierType> SelectBy(Constants.SupplierTypeFields fieldName, object value)
        {
            List<SupplierType> listSupplierTypes = new List<SupplierType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSupplierTypes.Add(SupplierTypes.ToObject(reader));
                }
            }
            return LoadObjects(listSupplierTypes);
        }

        public static List<SupplierType> SelectBy(Constants.SupplierTypeFields fieldName, string operatorType, object value)
        {
            List<SupplierType> listSupplierTypes = new List<SupplierType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSupplierTypes.Add(SupplierTypes.ToObject(reader));
                }
            }
            return LoadObjects(listSupplierTypes);
        }

        /// <summary>
        /// Filters on equality and sorts ascending by sortField, since no direction is given.
        /// </summary>
        public static List<SupplierType> SelectBy(Constants.SupplierTypeFields fieldName, object value, Constants.SupplierTypeFields sortField)
        {
            List<SupplierType> listSupplierTypes = new List<SupplierType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSupplierTypes.Add(SupplierTypes.ToObject(reader));
                }
            }
            return LoadObjects(listSupplierTypes);
        }

        /// <summary>
        /// Uses the operator filter with ORDER BY sortField, which sorts ascending.
        /// </summary>
        public static List<SupplierType> SelectBy(Constants.SupplierTypeFields fieldName, string operatorType,  object value, Constants.SupplierTypeFields sortField)
        {
            List<SupplierType> listSupplierTypes = new List<SupplierType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSupplierTypes.Add(SupplierTypes.ToObject(reader));
                }
            }
            return LoadObjects(listSupplierTypes);
        }

        public static bool Insert(ref SupplierType suppliertype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "Description", suppliertype.Description);
                DataAccessObject.AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter pID = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                rows = command.ExecuteNonQuery();
                // The output parameter is filled only once ExecuteNonQuery has run, so this read
                // must come after it.
                suppliertype.ID = (int)pID.Value;
            }

            return rows > 0;
        }

        /// <summary>
        /// Changes only the Description of the row with suppliertype.ID; false means no row had
        /// that ID.
        /// </summary>
        public static bool Update(SupplierType suppliertype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _Description + "=@Description WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "ID", suppliertype.ID);
                DataAccessObject.AddParameter(command, "Description", suppliertype.Description);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }
            return rows > 0;
        }

        /// <summary>
        /// Deletes by ID alone; the Description on the passed entity is ignored.
        /// </summary>
        public static bool Delete(SupplierType suppliertype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "ID", suppliertype.ID);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }

            return rows > 0;
        }

        /// <summary>
        /// ID is parsed without a DBNull check, so the column must hold a value. Description is
        /// assigned only when it is not DBNull; otherwise the entity keeps its default.
        /// </summary>
        private static SupplierType ToObject(IDataReader reader)
        {
           SupplierType suppliertype = new SupplierType();
           suppliertype.ID = int.Parse(reader[_ID].ToString());
		   if(reader[_Description] != DBNull.Value)
				suppliertype.Description = reader[_Description].ToString();
			
            return suppliertype;
        }

        /// <summary>
        /// Returns its argument unchanged; LoadObjects and SelectById both route their results
        /// through it.
        /// </summary>
        private static SupplierType LoadObject(SupplierType suppliertype)
        {
            return suppliertype;
        }

        /// <summary>
        /// Copies the input into a new list via LoadObject, preserving order; an empty input yields
        /// an empty list.
        /// </summary>
        private static List<SupplierType> LoadObjects(List<SupplierType> suppliertypes)
        {
            List<SupplierType> objs = new List<SupplierType>();
            foreach (SupplierType suppliertype in suppliertypes)
            {
                objs.Add(LoadObject(suppliertype));
            }
            return objs;
        }
    }
}
