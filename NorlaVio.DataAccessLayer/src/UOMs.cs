/*
 * Maps the UOMs table to UOM entity objects through static select, insert, update and delete
 * methods. Each method opens its own connection from DataConnection, builds SQL from the table and
 * column name strings, binds values with AddParameter and runs the command. Every select turns
 * reader rows into UOM objects through ToObject, then passes them through LoadObject or
 * LoadObjects before returning. Insert takes the entity by ref so it can write back the identity
 * the database generated. The methods share no state beyond the name strings, which none of them
 * changes.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using SqlDataAccess = System.Data.SqlClient;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// DataAccessLayer object for table UOMs 
    /// </summary>
    public class UOMs : DataAccessObject
    {
        // Table name
        private static string _tableName = "UOMs";

        // Table column names
        private static string _ID = "ID";
        /// <summary>
        /// These names go into the Insert and Update SQL and into ToObject's reader lookups, so
        /// each must equal the table's real column name; the SelectBy overloads take their column
        /// names from UOMFields member names instead.
        /// </summary>
        private static string _UOMCode = "UOMCode";
        private static string _UOMDescrip = "UOMDescrip";

        /// <summary>
        /// Selects all records on the UOMs table
        /// </summary>
        /// <returns>Returns a list of UOM</returns>
        public static List<UOM> SelectAll()
        {

            // Create the list to host the fetched objects
            List<UOM> uoms = new List<UOM>();

            // The using block closes the connection when the block ends, including when a command
            // throws, so no connection outlives the call.
            using (IDbConnection con = DataConnection.Connection())
            {
                string qry = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(con, qry);

                // The connection must be open before ExecuteReader runs, and the rows are
                // converted inside the using block because the reader cannot be read once the
                // connection is closed.
                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    uoms.Add(UOMs.ToObject(reader));
                }

            } // closes using

            // Load Helper fields, if any
            return UOMs.LoadObjects(uoms);

        } 


        /// <summary>
        /// Selects a single record in the UOMs table by the Primary Key
        /// </summary>
        /// <param name="id">Primary Key value</param>
        /// <returns>Returns a UOM object</returns>
        public static UOM SelectById(System.Int32 id)
        {

            // Create the UOM
            UOM uom = new UOM();

            // Create the command
            using (IDbConnection con = DataConnection.Connection())
            {
                // The id is bound as a parameter named ID for the @ID placeholder.
                string qry = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "ID", id);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                // The primary key filter gives at most one row; if several did come back, only the
                // last one read would be kept.
                while (reader.Read())
                {
                    uom = UOMs.ToObject(reader);

                }

            } // closes using

            // If no row was read, uom is still the freshly constructed object, so this ID test
            // separates found from not found; a stored row whose ID is zero or less is also
            // reported as null.
            if (uom.ID > 0)
            {
                return UOMs.LoadObject(uom);
            }
            // If not found, return null
            return null;

        }


        /// <summary>
        /// Selects the records on the UOMs table that match a field value
        /// </summary>
        /// <param name="fieldName">Field name used for filter</param>
        /// <param name="value">Value to be searched for the filter</param>
        /// <returns>Returns a list of UOM</returns>
        public static List<UOM> SelectBy(UOMFields fieldName, object value)
        {
            List<UOM> uoms = new List<UOM>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // fieldName.ToString() yields the enum member name, so a member named UOMCode
                // builds "SELECT * FROM UOMs WHERE UOMCode = @value"; enum names must match column
                // names, while the value itself is bound as a parameter.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    uoms.Add(UOMs.ToObject(reader));

                }

            } // closes using

            // When nothing matches, an empty list is returned, not null.
            return UOMs.LoadObjects(uoms);
        }


        // Overloaded version of SelectBy
        public static List<UOM> SelectBy(UOMFields fieldName, string operatorType, object value)
        {
            List<UOM> uoms = new List<UOM>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // Whatever string CheckOperator returns is placed as-is between the column name
                // and @value, so it decides the comparison; a returned ">" with a member named ID
                // gives "WHERE ID > @value".
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    uoms.Add(UOMs.ToObject(reader));

                }

            } // closes using

            return UOMs.LoadObjects(uoms);
        }


        /// <param name="sortField">Field used for sorting</param>
        /// <returns>Returns a list of UOM</returns>
        public static List<UOM> SelectBy(UOMFields fieldName, object value, UOMFields sortField)
        {
            List<UOM> uoms = new List<UOM>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // The sort column also comes from an enum member name, and ORDER BY with no
                // direction sorts ascending.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    uoms.Add(UOMs.ToObject(reader));

                }

            } // closes using

            return UOMs.LoadObjects(uoms);
        }


        // Overloaded version of SelectBy
        public static List<UOM> SelectBy(UOMFields fieldName, string operatorType, object value, UOMFields sortField)
        {
            List<UOM> uoms = new List<UOM>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // Combines the operator from CheckOperator with the sort column from sortField.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    uoms.Add(UOMs.ToObject(reader));

                }

            } // closes using

            return UOMs.LoadObjects(uoms);
        }


        /// <summary>
        /// Takes the entity by ref so the caller sees the new ID; any ID it carries on entry is not
        /// sent, since ID is absent from the column list.
        /// </summary>
        public static bool Insert(ref UOM uom)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the identity generated by this INSERT in the same
                // batch, and SET copies it into the output parameter @ID.
                string qry = "INSERT INTO " + _tableName + " (" + _UOMCode + ", " + _UOMDescrip + ") VALUES (@UOMCode, @UOMDescrip) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "UOMCode", uom.UOMCode);
                AddParameter(cmd, "UOMDescrip", uom.UOMDescrip);

                // Declared as an Int32 output parameter with no input value; the reference taken
                // next is read only after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputParameter = (IDataParameter)cmd.Parameters["ID"];

                con.Open();
                // After ExecuteNonQuery returns, the output parameter holds the new identity,
                // which the next statement casts to int and writes into the caller's object.
                rowsAffected = cmd.ExecuteNonQuery();

                // Return identity value to caller
                uom.ID = (int)outputParameter.Value;

            }  // closes using

            // True when at least one row was reported inserted.
            return (rowsAffected > 0);
        }


        public static bool Update(UOM uom)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                // Every non-key column is rewritten from the object, so a property left null or
                // default replaces the stored value too.
                string qry = "UPDATE " + _tableName + " SET " +
                    _UOMCode + "=@UOMCode, " + _UOMDescrip + "=@UOMDescrip" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(con, qry);

                AddParameter(cmd, "ID", uom.ID);
                AddParameter(cmd, "UOMCode", uom.UOMCode);
                AddParameter(cmd, "UOMDescrip", uom.UOMDescrip);

                con.Open();
                rowsAffected = cmd.ExecuteNonQuery();

            }  // closes using

            // False means no row had that ID, so nothing was changed.
            return (rowsAffected > 0);

        }


        /// <summary>
        /// Only uom.ID locates the row; the other properties play no part.
        /// </summary>
        public static bool Delete(UOM uom)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                string qry = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID); ;

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "ID", uom.ID);

                con.Open();
                rowsAffected = cmd.ExecuteNonQuery();

            }  // closes using

            return (rowsAffected > 0);

        }

        #region internal procedures

        /// <summary>
        /// Reads one row by column name; ID is converted through its text and must be present,
        /// while a NULL UOMCode or UOMDescrip is skipped and leaves that property as the new UOM
        /// set it.
        /// </summary>
        private static UOM ToObject(IDataReader reader)
        {

            UOM uom = new UOM();
            uom.ID = Int32.Parse(reader[_ID].ToString());

            if (reader[_UOMCode] != DBNull.Value)
                uom.UOMCode = reader[_UOMCode].ToString();
            if (reader[_UOMDescrip] != DBNull.Value)
                uom.UOMDescrip = reader[_UOMDescrip].ToString();

            return uom;

        }

        /// <summary>
        /// Returns its argument unchanged; every select routes its results through here, directly
        /// or through LoadObjects, so per-object loading added here would apply to all of them.
        /// </summary>
        private static UOM LoadObject(UOM uom)
        {
            return uom;

        }

        private static List<UOM> LoadObjects(List<UOM> uoms)
        {
            // A new list holding the same object references in the order they were read.
            List<UOM> finalUOMs = new List<UOM>();

            foreach (UOM uom in uoms)
            {
                finalUOMs.Add(UOMs.LoadObject(uom));

            }

            return finalUOMs;

        }

        #endregion
    }

}
