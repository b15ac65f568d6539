/*
 * Maps the Units table to Unit entity objects with the same pattern: each static method opens its
 * own connection from DataConnection, builds SQL from the table and column name strings, binds
 * values with AddParameter and runs the command. Selects build Unit objects row by row in
 * ToObject, converting the decimal, integer and boolean columns through their text, then pass them
 * through LoadObject or LoadObjects. Insert takes the Unit by ref to hand back the generated
 * identity, while Update and Delete locate the row by ID alone. The name strings are the only
 * state the methods share, and none of them changes it.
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
    /// DataAccessLayer object for table Units 
    /// </summary>
    public class Units : DataAccessObject
    {
        // Table name
        private static string _tableName = "Units";

        // Table column names
        private static string _ID = "ID";
        /// <summary>
        /// Each name is used in the Insert and Update SQL and in ToObject's reader lookups, so it
        /// must equal the real column name; the SelectBy overloads take their column names from
        /// UnitFields member names instead.
        /// </summary>
        private static string _UnitDesc = "UnitDesc";
        private static string _UnitValue = "UnitValue";
        private static string _ReferUnit = "ReferUnit";
        private static string _ReferValue = "ReferValue";
        private static string _IsDefault = "IsDefault";

        /// <summary>
        /// Selects all records on the Units table
        /// </summary>
        /// <returns>Returns a list of Unit</returns>
        public static List<Unit> SelectAll()
        {

            // Create the list to host the fetched objects
            List<Unit> units = new List<Unit>();

            // Disposing the connection at the end of the block closes it even if the query throws.
            using (IDbConnection con = DataConnection.Connection())
            {
                string qry = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(con, qry);

                con.Open();
                // con.Open must come first, and the rows are converted inside the using block
                // because the reader needs the connection that the block closes.
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    units.Add(Units.ToObject(reader));
                }

            } // closes using

            // Load Helper fields, if any
            return Units.LoadObjects(units);

        } 


        /// <summary>
        /// Selects a single record in the Units table by the Primary Key
        /// </summary>
        /// <param name="id">Primary Key value</param>
        /// <returns>Returns a Unit object</returns>
        public static Unit SelectById(System.Int32 id)
        {

            // Create the Unit
            Unit unit = new Unit();

            // Create the command
            using (IDbConnection con = DataConnection.Connection())
            {
                // The key is bound as parameter ID for the @ID placeholder.
                string qry = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "ID", id);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    // The primary key filter yields at most one row, and if more came back, the
                    // last one read would win.
                    unit = Units.ToObject(reader);

                }

            } // closes using

            // A new Unit stays in place when no row matches, so only an ID above zero counts as
            // found; a stored row with ID 0 or below would also yield null.
            if (unit.ID > 0)
            {
                return Units.LoadObject(unit);
            }
            // If not found, return null
            return null;

        }


        /// <summary>
        /// Selects the records on the Units table that match a field value
        /// </summary>
        /// <param name="fieldName">Field name used for filter</param>
        /// <param name="value">Value to be searched for the filter</param>
        /// <returns>Returns a list of Unit</returns>
        public static List<Unit> SelectBy(UnitFields fieldName, object value)
        {
            List<Unit> units = new List<Unit>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // The enum member name becomes the column, so a member named UnitDesc gives
                // "SELECT * FROM Units WHERE UnitDesc = @value"; only the value is a parameter.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    units.Add(Units.ToObject(reader));

                }

            } // closes using

            // With no matching rows, the list comes back empty rather than null.
            return Units.LoadObjects(units);
        }


        // Overloaded version of SelectBy
        public static List<Unit> SelectBy(UnitFields fieldName, string operatorType, object value)
        {
            List<Unit> units = new List<Unit>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // CheckOperator's result is written straight into the SQL between the column and
                // @value, so a returned "<=" with a member named UnitValue gives "WHERE UnitValue
                // <= @value".
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    units.Add(Units.ToObject(reader));

                }

            } // closes using

            return Units.LoadObjects(units);
        }


        /// <param name="sortField">Field used for sorting</param>
        /// <returns>Returns a list of Unit</returns>
        public static List<Unit> SelectBy(UnitFields fieldName, object value, UnitFields sortField)
        {
            List<Unit> units = new List<Unit>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // sortField also goes in by enum member name, and ORDER BY with no direction sorts
                // ascending.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    units.Add(Units.ToObject(reader));

                }

            } // closes using

            return Units.LoadObjects(units);
        }


        // Overloaded version of SelectBy
        public static List<Unit> SelectBy(UnitFields fieldName, string operatorType, object value, UnitFields sortField)
        {
            List<Unit> units = new List<Unit>();

            using (IDbConnection con = DataConnection.Connection())
            {
                // Combines both variants: the operator comes from CheckOperator and the sort
                // column from sortField.
                string qry = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "@value", value);

                con.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    units.Add(Units.ToObject(reader));

                }

            } // closes using

            return Units.LoadObjects(units);
        }


        /// <summary>
        /// The ref parameter lets the caller's Unit receive the database-generated ID; any ID it
        /// carries on entry is not sent, because ID is absent from the column list.
        /// </summary>
        public static bool Insert(ref Unit unit)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                // The five columns are listed in the same order as their placeholders, and SET @ID
                // = SCOPE_IDENTITY() puts the identity produced by this INSERT into the output
                // parameter.
                string qry = "INSERT INTO " + _tableName + " (" + _UnitDesc + ", " + _UnitValue + ", " + _ReferUnit + ", " + _ReferValue + ", " + _IsDefault + ") VALUES (@UnitDesc, @UnitValue, @ReferUnit, @ReferValue, @IsDefault) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "UnitDesc", unit.UnitDesc);
                AddParameter(cmd, "UnitValue", unit.UnitValue);
                AddParameter(cmd, "ReferUnit", unit.ReferUnit);
                AddParameter(cmd, "ReferValue", unit.ReferValue);
                AddParameter(cmd, "IsDefault", unit.IsDefault);

                // Declared as an Int32 output parameter with no input value; the reference taken
                // next is read only after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputParameter = (IDataParameter)cmd.Parameters["ID"];

                con.Open();
                // After ExecuteNonQuery the output parameter holds the new ID, which the next
                // statement casts to int and stores in unit.ID.
                rowsAffected = cmd.ExecuteNonQuery();

                // Return identity value to caller
                unit.ID = (int)outputParameter.Value;

            }  // closes using

            // True when the INSERT reported at least one row.
            return (rowsAffected > 0);
        }


        public static bool Update(Unit unit)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                // All five data columns are rewritten from the object, so a null or default
                // property replaces what was stored.
                string qry = "UPDATE " + _tableName + " SET " +
                    _UnitDesc + "=@UnitDesc, " + _UnitValue + "=@UnitValue, " + _ReferUnit + "=@ReferUnit, " + _ReferValue + "=@ReferValue, " + _IsDefault + "=@IsDefault" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(con, qry);

                AddParameter(cmd, "ID", unit.ID);
                AddParameter(cmd, "UnitDesc", unit.UnitDesc);
                AddParameter(cmd, "UnitValue", unit.UnitValue);
                AddParameter(cmd, "ReferUnit", unit.ReferUnit);
                AddParameter(cmd, "ReferValue", unit.ReferValue);
                AddParameter(cmd, "IsDefault", unit.IsDefault);

                con.Open();
                rowsAffected = cmd.ExecuteNonQuery();

            }  // closes using

            // False when no row had unit.ID, meaning nothing was updated.
            return (rowsAffected > 0);

        }


        /// <summary>
        /// The row is found by unit.ID alone; the other properties are ignored.
        /// </summary>
        public static bool Delete(Unit unit)
        {

            int rowsAffected = 0;

            // Create the command and set its properties
            using (IDbConnection con = DataConnection.Connection())
            {
                string qry = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID); ;

                IDbCommand cmd = DataConnection.Command(con, qry);
                AddParameter(cmd, "ID", unit.ID);

                con.Open();
                rowsAffected = cmd.ExecuteNonQuery();

            }  // closes using

            return (rowsAffected > 0);

        }

        #region internal procedures

        /// <summary>
        /// Converts one row by column name; each value goes through its text before parsing, and a
        /// NULL column is skipped, so that property keeps whatever the new Unit gave it.
        /// </summary>
        private static Unit ToObject(IDataReader reader)
        {

            Unit unit = new Unit();
            // ID has no NULL check, so every row must carry an ID whose text parses as an Int32.
            unit.ID = Int32.Parse(reader[_ID].ToString());

            if (reader[_UnitDesc] != DBNull.Value)
                unit.UnitDesc = reader[_UnitDesc].ToString();
            // The value's ToString and Decimal.Parse both use the current culture, so the text
            // round-trips; a stored 2.5 comes back as 2.5.
            if (reader[_UnitValue] != DBNull.Value)
                unit.UnitValue = Decimal.Parse(reader[_UnitValue].ToString());
            if (reader[_ReferUnit] != DBNull.Value)
                unit.ReferUnit = Int32.Parse(reader[_ReferUnit].ToString());
            if (reader[_ReferValue] != DBNull.Value)
                unit.ReferValue = Decimal.Parse(reader[_ReferValue].ToString());
            // Boolean.Parse accepts "True" or "False" in any case, which is what a bool value's
            // ToString produces; text such as "1" would throw a FormatException.
            if (reader[_IsDefault] != DBNull.Value)
                unit.IsDefault = Boolean.Parse(reader[_IsDefault].ToString());

            return unit;

        }

        /// <summary>
        /// Passes the object through unchanged; every select result goes through here, so
        /// per-object loading placed here would reach all selects.
        /// </summary>
        private static Unit LoadObject(Unit unit)
        {
            return unit;

        }

        private static List<Unit> LoadObjects(List<Unit> units)
        {
            // Builds a fresh list with the same Unit references in reader order.
            List<Unit> finalUnits = new List<Unit>();

            foreach (Unit unit in units)
            {
                finalUnits.Add(Units.LoadObject(unit));

            }

            return finalUnits;

        }

        #endregion
    }

}
