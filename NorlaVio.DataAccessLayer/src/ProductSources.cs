/*
 * Reads and writes rows of the ProductSources table, mapping each row to a ProductSource entity.
 * Every public method is static, opens its own connection in a using block, builds SQL text from
 * the table and column name fields, binds values with AddParameter and returns once the connection
 * is disposed. Read methods convert each reader row with ToObject, then pass the results through
 * LoadObjects, which copies them into a new list via LoadObject. Insert stores the generated
 * identity in the caller's entity, and Update and Delete find their row by that ID.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using DotNetHelpers;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class ProductSources : DataAccessObject
    {
        // table, fields name
        private static string _tableName= "ProductSources";

        /// <summary>
        /// These column names serve both to build SQL and to read columns in ToObject, so each must
        /// match the database column exactly.
        /// </summary>
        private static string _ID= "ID";
        private static string _CoalSource= "CoalSource";

        public static List<ProductSource> SelectAll()
        {
            List<ProductSource> productsources= new List<ProductSource>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName;
                IDbCommand command= DataConnection.Command(connection, strSelect);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsources.Add(ToObject(reader));
                }
            }
            return LoadObjects(productsources);
        }

        public static ProductSource SelectById(int id)
        {
            // This freshly constructed entity is the fallback, so when the query returns no rows
            // the ID check below tests the constructor's value.
            ProductSource productsource= new ProductSource();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsource= ToObject(reader);
                }
            }

            // When several rows match, the loop has kept the last one read; the entity is returned
            // only if its ID is positive, otherwise null.
            if (productsource.ID > 0)
            {
                return LoadObject(productsource);
            }
            else
            {
                return null;
            }
        }

        public static List<ProductSource> SelectBy(Constants.ProductSourceFields fieldName, object value)
        {
            List<ProductSource> productsources= new List<ProductSource>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsources.Add(ToObject(reader));
                }
            }

            return LoadObjects(productsources);
        }

        public static List<ProductSource> SelectBy(Constants.ProductSourceFields fieldName, string operatorType, object value)
        {
            List<ProductSource> productsources= new List<ProductSource>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsources.Add(ToObject(reader));
                }
            }

            return LoadObjects(productsources);
        }

        public static List<ProductSource> SelectBy(Constants.ProductSourceFields fieldName, object value, Constants.ProductSourceFields sortField)
        {
            List<ProductSource> productsources= new List<ProductSource>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsources.Add(ToObject(reader));
                }
            }

            return LoadObjects(productsources);
        }

        /// <summary>
        /// Combines a caller-chosen comparison with ORDER BY on sortField's column; with no
        /// direction written, SQL sorts ascending.
        /// </summary>
        public static List<ProductSource> SelectBy(Constants.ProductSourceFields fieldName, string operatorType, object value, Constants.ProductSourceFields sortField)
        {
            List<ProductSource> productsources= new List<ProductSource>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    productsources.Add(ToObject(reader));
                }
            }

            return LoadObjects(productsources);
        }

        public static bool Insert(ref ProductSource productsource)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                // The SET runs in the same batch as the INSERT, so SCOPE_IDENTITY gives the
                // identity generated by this INSERT rather than one from a trigger or another
                // session.
                string strInsert= "INSERT INTO " + _tableName + " (" + _CoalSource + ") VALUES (@CoalSource)" + " SET @ID = SCOPE_IDENTITY();";

                IDbCommand command= DataConnection.Command(connection, strInsert);
                AddParameter(command, "CoalSource", productsource.CoalSource);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                IDataParameter outputParameter= (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result= command.ExecuteNonQuery();
                // This is read only after ExecuteNonQuery, because the output parameter holds no
                // identity until the batch has run; the value goes into the ref argument for the
                // caller.
                productsource.ID= (int)outputParameter.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Overwrites CoalSource on the row whose ID matches; false means no row had that ID.
        /// </summary>
        public static bool Update(ProductSource productsource)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strUpdate= "UPDATE " + _tableName + " SET " + _CoalSource + "=@CoalSource" + " WHERE " + _ID + "=@ID";

                IDbCommand command= DataConnection.Command(connection, strUpdate);
                AddParameter(command, "ID", productsource.ID);
                AddParameter(command, "CoalSource", productsource.CoalSource);

                connection.Open();
                result= command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Only the ID picks the row and other properties are ignored; returns false when no row
        /// had that ID.
        /// </summary>
        public static bool Delete(ProductSource productsource)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strDelete= string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command= DataConnection.Command(connection, strDelete);
                AddParameter(command, "ID", productsource.ID);

                connection.Open();
                result= command.ExecuteNonQuery();
            }
            return result > 0;
        }

        private static ProductSource ToObject(IDataReader reader)
        {
            ProductSource productsource= new ProductSource();

            // The ID is parsed from its text form, so a NULL ID throws: DBNull becomes an empty
            // string, which int.Parse rejects.
            productsource.ID= int.Parse(reader[_ID].ToString());
            // A NULL CoalSource leaves the property at the ProductSource constructor's value.
            if (reader[_CoalSource] != DBNull.Value)
            {
                productsource.CoalSource= reader[_CoalSource].ToString();
            }

            return productsource;
        }

        private static ProductSource LoadObject(ProductSource productsource)
        {
            return productsource;
        }

        /// <summary>
        /// LoadObject returns each instance unchanged, so the result is a new list holding the same
        /// objects in the same order; an empty input gives an empty list.
        /// </summary>
        private static List<ProductSource> LoadObjects(List<ProductSource> productsources)
        {
            List<ProductSource> objProductSources= new List<ProductSource>();

            foreach (ProductSource loopProductSource in productsources)
            {
                objProductSources.Add(LoadObject(loopProductSource));
            }
            return objProductSources;
        }
    }
}
