/*
 * Maps the ProductTypes table to ProductType entities with the same static pattern: a connection
 * per call, SQL assembled from name fields, and rows converted by ToObject and passed through
 * LoadObjects. Besides ID the entity carries four data columns, CoalType, TypeCode, PrintOrder and
 * DailyNewspaper, and both Insert and Update write all four. A caller changing one field must
 * therefore supply the others with the values they should keep. Insert fills ID from the generated
 * identity, which Update and Delete then use to find the row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using DotNetHelpers;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class ProductTypes : DataAccessObject
    {
        // table, fields name
        private static string _tableName= "ProductTypes";

        /// <summary>
        /// ToObject reads columns by these names and Insert and Update write by them, so adding a
        /// column means adding a field here and changing all three methods.
        /// </summary>
        private static string _ID= "ID";
        private static string _CoalType= "CoalType";
        private static string _TypeCode= "TypeCode";
        private static string _PrintOrder= "PrintOrder";
        private static string _DailyNewspaper= "DailyNewspaper";

        /// <summary>
        /// An empty table gives an empty list rather than null.
        /// </summary>
        public static List<ProductType> SelectAll()
        {
            List<ProductType> producttypes= new List<ProductType>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName;
                IDbCommand command= DataConnection.Command(connection, strSelect);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    producttypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(producttypes);
        }

        /// <summary>
        /// Returns null both when no row matches and when the matched row's ID is not positive.
        /// </summary>
        public static ProductType SelectById(int id)
        {
            ProductType producttype= new ProductType();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                // If several rows match, each overwrites the previous, leaving the last one read.
                while (reader.Read())
                {
                    producttype= ToObject(reader);
                }
            }

            if (producttype.ID > 0)
            {
                return LoadObject(producttype);
            }
            else
            {
                return null;
            }
        }

        public static List<ProductType> SelectBy(Constants.ProductTypeFields fieldName, object value)
        {
            List<ProductType> producttypes= new List<ProductType>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    producttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(producttypes);
        }

        /// <summary>
        /// The comparison text is whatever CheckOperator returns for operatorType; only the value
        /// is a parameter, while the column and operator are part of the SQL text.
        /// </summary>
        public static List<ProductType> SelectBy(Constants.ProductTypeFields fieldName, string operatorType, object value)
        {
            List<ProductType> producttypes= new List<ProductType>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    producttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(producttypes);
        }

        /// <summary>
        /// The sort column comes from a second enum value and has no direction, so rows come back
        /// in ascending order of that column.
        /// </summary>
        public static List<ProductType> SelectBy(Constants.ProductTypeFields fieldName, object value, Constants.ProductTypeFields sortField)
        {
            List<ProductType> producttypes= new List<ProductType>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    producttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(producttypes);
        }

        public static List<ProductType> SelectBy(Constants.ProductTypeFields fieldName, string operatorType, object value, Constants.ProductTypeFields sortField)
        {
            List<ProductType> producttypes= new List<ProductType>();

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strSelect= "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command= DataConnection.Command(connection, strSelect);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader= command.ExecuteReader();
                while (reader.Read())
                {
                    producttypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(producttypes);
        }

        /// <summary>
        /// Writes all four data columns in one batch, copies the identity from SCOPE_IDENTITY into
        /// producttype.ID through the Int32 output parameter, and returns true when the insert
        /// affected a row.
        /// </summary>
        public static bool Insert(ref ProductType producttype)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strInsert= "INSERT INTO " + _tableName + " (" + _CoalType + ", " + _PrintOrder + ", " + _DailyNewspaper + ", " + _TypeCode + ") VALUES (@CoalType, @PrintOrder, @DailyNewspaper, @TypeCode)" + " SET @ID = SCOPE_IDENTITY();";

                IDbCommand command= DataConnection.Command(connection, strInsert);
                AddParameter(command, "CoalType", producttype.CoalType);
                AddParameter(command, "TypeCode", producttype.TypeCode);
                AddParameter(command, "PrintOrder", producttype.PrintOrder);
                AddParameter(command, "DailyNewspaper", producttype.DailyNewspaper);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                IDataParameter outputParameter= (IDataParameter)command.Parameters["ID"];

                connection.Open();
                result= command.ExecuteNonQuery();
                // This is read after ExecuteNonQuery because the output parameter holds no
                // identity until the batch has run.
                producttype.ID= (int)outputParameter.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Rewrites every data column of the row whose ID matches, so properties left unset on the
        /// entity overwrite the stored values; returns false when no row has that ID.
        /// </summary>
        public static bool Update(ProductType producttype)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strUpdate= "UPDATE " + _tableName + " SET " + _CoalType + "=@CoalType, " + _PrintOrder + "=@PrintOrder, " + _DailyNewspaper + "=@DailyNewspaper, " + _TypeCode + "=@TypeCode" + " WHERE " + _ID + "=@ID";

                IDbCommand command= DataConnection.Command(connection, strUpdate);
                AddParameter(command, "ID", producttype.ID);
                AddParameter(command, "CoalType", producttype.CoalType);
                AddParameter(command, "PrintOrder", producttype.PrintOrder);
                AddParameter(command, "TypeCode", producttype.TypeCode);
                AddParameter(command, "DailyNewspaper", producttype.DailyNewspaper);

                connection.Open();
                result= command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Deletes by ID alone; returns false when no row was removed.
        /// </summary>
        public static bool Delete(ProductType producttype)
        {
            int result= 0;

            using (IDbConnection connection= DataConnection.Connection())
            {
                string strDelete= string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command= DataConnection.Command(connection, strDelete);
                AddParameter(command, "ID", producttype.ID);

                connection.Open();
                result= command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Converts the reader's current row, so it is called only after Read returned true; each
        /// data column is checked against DBNull and left at the constructor's value when NULL.
        /// </summary>
        private static ProductType ToObject(IDataReader reader)
        {
            ProductType producttype= new ProductType();

            // A NULL or non-numeric ID throws here, since DBNull turns into an empty string that
            // int.Parse rejects.
            producttype.ID= int.Parse(reader[_ID].ToString());
            if (reader[_CoalType] != DBNull.Value)
            {
                producttype.CoalType= reader[_CoalType].ToString();
            }
            if (reader[_TypeCode] != DBNull.Value)
            {
                producttype.TypeCode= reader[_TypeCode].ToString();
            }
            if (reader[_PrintOrder] != DBNull.Value)
            {
                // PrintOrder goes through its string form, so a stored 3 becomes "3" and then 3
                // again.
                producttype.PrintOrder= Convert.ToInt32(reader[_PrintOrder].ToString());
            }
            if (reader[_DailyNewspaper] != DBNull.Value)
            {
                // Convert.ToBoolean on a string accepts only "True" or "False" in any case; a bit
                // column read as true gives "True" and so true, while numeric text such as "1"
                // would throw.
                producttype.DailyNewspaper= Convert.ToBoolean(reader[_DailyNewspaper].ToString());
            }

            return producttype;
        }

        private static ProductType LoadObject(ProductType producttype)
        {
            // Returns the same instance unchanged; it is the single per-entity step shared by
            // SelectById and LoadObjects.
            return producttype;
        }

        private static List<ProductType> LoadObjects(List<ProductType> producttypes)
        {
            // A new list is built holding the same instances in the same order.
            List<ProductType> objProductTypes= new List<ProductType>();

            foreach (ProductType loopProductType in producttypes)
            {
                objProductTypes.Add(LoadObject(loopProductType));
            }
            return objProductTypes;
        }
    }
}
