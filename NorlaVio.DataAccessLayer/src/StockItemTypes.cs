/*
 * Maps rows of the StockItemType table to Entities.StockItemType objects and back, through static
 * read, insert, update and delete methods built on the inherited AddParameter helper and
 * DataConnection. Each public method opens its own connection inside a using block and builds SQL
 * from the static column-name fields. It binds values as parameters and lets the using block close
 * the connection once all rows are read. Read methods turn each row into an entity with ToObject
 * and return it through LoadObject or LoadObjects. Filter and sort columns come from
 * StockItemTypeFields enum values, and a caller-supplied operator passes through
 * ComparisonOperator before it reaches the SQL.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Entities = NorlaVio.BusinessEntities;
using Components = NorlaVio.DataAccessLayer;
using System.Collections.Generic;

namespace NorlaVio.DataAccessLayer
{
    public class StockItemTypes : DataAccessObject
    {
        /// <summary>
        /// Table and column names. The same strings appear in the SQL text and as column keys in
        /// ToObject, so a renamed column needs changing here once.
        /// </summary>
        private static string _tableName = "StockItemType";
        private static string _ID = "ID";
        private static string _Description = "Description";
        private static string _UsageType = "UsageType";

        #region Methods
        /// <summary>
        /// Reads every row with no filter or order. An empty table gives an empty list, not null.
        /// </summary>
        public static List<Entities.StockItemType> SelectAll()
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list); 
        }
        /// <summary>
        /// The loop overwrites the entity on each row, so the last row read wins; ID is the WHERE
        /// key, so normally at most one row comes back. Returns null unless the ID read is above
        /// zero. When no row matches, the outcome rests on the ID a newly constructed entity holds.
        /// </summary>
        public static Entities.StockItemType SelectById(Int32 id)
        {
            Entities.StockItemType stockitemtype = new Entities.StockItemType();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockitemtype = ToObject(reader);
                }
            }
            if (stockitemtype.ID > 0)
                return LoadObject(stockitemtype);
            else
                return null;
        }
        public static List<Entities.StockItemType> SelectBy(Constants.StockItemTypeFields fieldName, object value) 
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
        }
        /// <summary>
        /// Like the equality overload, but the operator is checked by ComparisonOperator while the
        /// SQL is built. An unsupported operator throws ArgumentException before the connection is
        /// opened.
        /// </summary>
        public static List<Entities.StockItemType> SelectBy(Constants.StockItemTypeFields fieldName, string operatorType, object value) 
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        /// <summary>
        /// Adds ORDER BY on a second enum column. No direction is given, so SQL sorts ascending.
        /// </summary>
        public static List<Entities.StockItemType> SelectBy(Constants.StockItemTypeFields fieldName, object value, Constants.StockItemTypeFields sortField)
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        public static List<Entities.StockItemType> SelectBy(Constants.StockItemTypeFields fieldName, string operatorType, object value, Constants.StockItemTypeFields sortField)
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        public static bool Insert(ref Entities.StockItemType stockitemtype)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("INSERT INTO {0} ({1}, {2}) VALUES (@Description, @UsageType) SET @ID = SCOPE_IDENTITY();",
                    _tableName,
                    _Description, 
                    _UsageType);


                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "Description", stockitemtype.Description);
                AddParameter(cmd, "UsageType", stockitemtype.UsageType);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                //Get the value of the SCOPE_IDENTIY();
                IDataParameter IDParm = (IDataParameter)cmd.Parameters["ID"];
                // The output parameter is filled only once ExecuteNonQuery has run, so ID is read
                // afterwards and written to the entity. Because the parameter is ref, the caller's
                // variable carries the new ID.
                conn.Open();
                count = cmd.ExecuteNonQuery();
                stockitemtype.ID = (int)IDParm.Value;
            }
            // This counts the rows affected by the INSERT, so true means a row was added.
            return count > 0;
        }
        /// <summary>
        /// Overwrites Description and UsageType on the row whose ID matches. When no row has that
        /// ID, zero rows are affected and the result is false.
        /// </summary>
        public static bool Update(Entities.StockItemType stockitemtype)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("UPDATE {0} SET {1}=@Description, {2}=@UsageType  WHERE {3}=@ID",
                    _tableName,
                    _Description,
                    _UsageType, 
                    _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", stockitemtype.ID);
                AddParameter(cmd, "Description", stockitemtype.Description);
                AddParameter(cmd, "UsageType", stockitemtype.UsageType);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }
        /// <summary>
        /// Only the entity's ID is used. The result is false when no row had that ID.
        /// </summary>
        public static bool Delete(Entities.StockItemType stockitemtype)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID",
                    _tableName,
                    _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", stockitemtype.ID);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }
        #endregion Methods

        #region Converters 
        /// <summary>
        /// A null separator splits on whitespace, and empty parts are dropped. The parts are
        /// rejoined with one space and upper-cased, so " not   like " becomes "NOT LIKE" and "like"
        /// becomes "LIKE". Only values in the listed set are returned; null, empty or any other
        /// text throws ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = operatorType == null ? string.Empty
                : string.Join(" ", operatorType.Split((char[])null, StringSplitOptions.RemoveEmptyEntries)).ToUpperInvariant();
            switch (op)
            {
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=":
                case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
        /// <summary>
        /// Builds one entity from the current reader row. ID and UsageType go through ToString and
        /// int.Parse with no DBNull check, so a NULL in either hands int.Parse an empty string,
        /// which throws FormatException. A NULL Description leaves that property at its default.
        /// </summary>
        private static Entities.StockItemType ToObject(IDataReader reader)
        {
		    Entities.StockItemType stockitemtype = new Entities.StockItemType();
            stockitemtype.ID = int.Parse(reader[_ID].ToString());
            if(reader[_Description] != System.DBNull.Value)
                stockitemtype.Description = reader[_Description].ToString();
            stockitemtype.UsageType = int.Parse(reader[_UsageType].ToString());
            return stockitemtype;
        }

        /// <summary>
        /// Returns its argument unchanged. Every read path goes through it, so per-entity loading
        /// placed here applies to all selects.
        /// </summary>
        private static Entities.StockItemType LoadObject(Entities.StockItemType stockitemtype)
        {
            return stockitemtype;
		}
        /// <summary>
        /// Builds a new list in the input order, with each item passed through LoadObject.
        /// </summary>
        private static List<Entities.StockItemType> LoadObjects(List<Entities.StockItemType> stockitemtypes)
        {
		    List<Entities.StockItemType> list = new List<Entities.StockItemType>();
            foreach (Entities.StockItemType stockitemtype in stockitemtypes)
            {
                list.Add(LoadObject(stockitemtype));
            }
            return list;
        }
        #endregion Converters 
    }
}
