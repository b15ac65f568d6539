/*
 * Reads and writes rows of the Areas table, each holding a description, a print-receipt flag and a
 * SendTo number, following the same pattern as ApprovedParts. Each call opens its own connection,
 * builds SQL from the static table and column names and binds values with AddParameter. Rows are
 * mapped to Area objects through ToObject and LoadObjects. Insert stores the generated key back
 * into the Area, and every write reports success as at least one affected row. There are no
 * multi-condition queries and no DeleteAll here.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static methods only, and AddParameter and CheckOperator are inherited from DataAccessObject.
    /// </summary>
    public class Areas : DataAccessObject
    {

        #region Variables
        /// <summary>
        /// These names are spliced into SQL and also used as reader column keys in ToObject, so
        /// renaming a column needs a change here.
        /// </summary>
        private static string _tableName = "Areas";

        private static string _ID = "ID";
        private static string _AreaDesc = "AreaDesc";
        private static string _PrintReceipt = "PrintReceipt";
        private static string _SendTo = "SendTo";
        #endregion



        #region ADO Methods

        /// <summary>
        /// Drains the reader inside the using block, before disposal closes the connection; an
        /// empty table yields an empty list.
        /// </summary>
        public static List<Area> SelectAll()
        {
            List<Area> areas = new List<Area>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sql);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    areas.Add(ToObject(reader));
                }
            }

            return LoadObjects(areas);
        }

        /// <summary>
        /// Returns null when no row matches, because the default-constructed Area is kept and its
        /// ID is checked. A stored row whose ID is zero or negative is also reported as null.
        /// </summary>
        public static Area SelectById(int id)
        {
            Area area = new Area();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    area = ToObject(reader);
                }


            }

            if (area.ID > 0)
            {
                return LoadObject(area);
            }
            else
            {
                return null;
            }
            
        }

        public static List<Area> SelectBy(AreaFields fieldName, object value)
        {
            List<Area> areas = new List<Area>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    areas.Add(ToObject(reader));
                }
            }

            return LoadObjects(areas);
        }
        /// <summary>
        /// The text from CheckOperator(operatorType) takes the place of the equals sign between the
        /// column and the parameter.
        /// </summary>
        public static List<Area> SelectBy(AreaFields fieldName, string operatorType, object value)
        {
            List<Area> areas = new List<Area>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    areas.Add(ToObject(reader));
                }
            }

            return LoadObjects(areas);
        }

        /// <summary>
        /// Results are sorted ascending by the sortField column because no direction is added.
        /// </summary>
        public static List<Area> SelectBy(AreaFields fieldName, object value, AreaFields sortField)
        {
            List<Area> areas = new List<Area>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    areas.Add(ToObject(reader));
                }
            }

            return LoadObjects(areas);
        }

        /// <summary>
        /// Combines the operator filter with ORDER BY on the sortField column.
        /// </summary>
        public static List<Area> SelectBy(AreaFields fieldName, string operatorType, object value, AreaFields sortField)
        {
            List<Area> areas = new List<Area>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    areas.Add(ToObject(reader));
                }
            }

            return LoadObjects(areas);
        }

        public static bool Insert(ref Area area)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName + " (" + _AreaDesc + ", "
                                   + _PrintReceipt + ", "
                                   + _SendTo + ") "
                                   + "VALUES (@AreaDesc, @PrintReceipt, @SendTo) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "AreaDesc", area.AreaDesc);
                AddParameter(cmd, "PrintReceipt", area.PrintReceipt);
                AddParameter(cmd, "SendTo", area.SendTo);

                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);    // Add Output Parameter Too

                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];  // Get reference to Output Parameter

                connection.Open();
                result = cmd.ExecuteNonQuery();

                // The (int) unboxing expects the Int32 output parameter declared above to hold a
                // value.
                area.ID = (int)outputParam.Value;   // Update object containing new ID;


            }

            return (result > 0);
        }

        /// <summary>
        /// Overwrites all three data columns of the row with area.ID, and returns false when no row
        /// has that ID.
        /// </summary>
        public static bool Update(Area area)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {

                string sql = "UPDATE " + _tableName + " SET " + _AreaDesc + "=@AreaDesc, "
                              + _PrintReceipt + "=@PrintReceipt, "
                              + _SendTo + "=@SendTo WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(connection, sql);

                AddParameter(cmd, "ID", area.ID);
                AddParameter(cmd, "AreaDesc", area.AreaDesc);
                AddParameter(cmd, "PrintReceipt", area.PrintReceipt);
                AddParameter(cmd, "SendTo", area.SendTo);

                connection.Open();
                result = cmd.ExecuteNonQuery();

            }

            return (result > 0);
            
        }

        /// <summary>
        /// Deletes by area.ID alone and returns false when nothing was removed.
        /// </summary>
        public static bool Delete(Area area)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "ID", area.ID);

                connection.Open();
                result = cmd.ExecuteNonQuery();

            }

            return (result > 0);
            
        }

        #endregion

        #region Utility Methods

        /// <summary>
        /// ID is parsed with no DBNull check, so every row must have one. The nullable columns are
        /// set only when present and otherwise keep the Area constructor's values. PrintReceipt
        /// goes through bool.Parse on its text, which accepts "True" or "False" in any letter case
        /// and throws FormatException on other text such as "1".
        /// </summary>
        private static Area ToObject(IDataReader reader)
        {
            Area area = new Area();
            area.ID = int.Parse(reader[_ID].ToString());
            if (reader[_AreaDesc] != System.DBNull.Value) area.AreaDesc = reader[_AreaDesc].ToString();
            if (reader[_PrintReceipt] != System.DBNull.Value) area.PrintReceipt = bool.Parse(reader[_PrintReceipt].ToString());
            if (reader[_SendTo] != System.DBNull.Value) area.SendTo = int.Parse(reader[_SendTo].ToString());

            return area;

        }

        /// <summary>
        /// Returns the Area unchanged; every returned object passes through this single point.
        /// </summary>
        private static Area LoadObject(Area area)
        {
            return area;
        }

        /// <summary>
        /// Builds a new list in reader order by passing each element through LoadObject.
        /// </summary>
        private static List<Area> LoadObjects(List<Area> areas)
        {
            List<Area> toReturn = new List<Area>();
            foreach (Area oA in areas)
            {
                toReturn.Add(LoadObject(oA));
            }
            return toReturn;
        }

        #endregion

    }
}
