using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the HazardsNOHSC table. It follows the same patterns as Groups, plus an
    /// image column stored as binary.
    /// </summary>
    public class HazardsNOHSCs : DataAccessObject
    {
        /// <summary>
        /// The table name is singular, while the class name is plural. Column names must match the
        /// schema exactly.
        /// </summary>
        private static string _tableName = "HazardsNOHSC";
        private static string _ID = "ID";
        private static string _Description = "Description";
        private static string _BackColor1 = "BackColor1";
        private static string _BackColor2 = "BackColor2";
        private static string _ForeColor = "ForeColor";
        private static string _Font = "Font";
        private static string _FontStyle = "FontStyle";
        private static string _Symbol = "Symbol";


        /// <summary>
        /// Selects all HazardsNOHSC records from the database
        /// </summary>
        /// <returns>A List containing HazardsNOHSC objects.</returns>
        public static List<HazardsNOHSC> SelectAll()
        {
            // Returns an empty list, not null, when the table is empty. Each row's symbol is
            // decoded into an image while it is read.
            List<HazardsNOHSC> hazardsNOHSCs = new List<HazardsNOHSC>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName;
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    hazardsNOHSCs.Add(ToObject(reader));
                }
            }
            // Returns a new list that holds the same instances read above.
            return LoadObjects(hazardsNOHSCs);
        }


        /// <summary>
        /// Selects a single HazardsNOHSC object by ID
        /// </summary>
        /// <param name="id">ID value of object to be retrieved</param>
        /// <returns>An instance of a HazardsNOHSC Class.</returns>
        public static HazardsNOHSC SelectById(int id)
        {
            // This default instance is kept when no row matches, and the ID check below relies on
            // that.
            HazardsNOHSC hazardsnohsc =
                new HazardsNOHSC();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // Only the last row read is kept. A unique ID means there is at most one.
                while (reader.Read())
                {
                    hazardsnohsc =
                        ToObject(reader);
                }
            }
            // If nothing was read, the caller gets null unless the default instance already has an
            // ID above zero.
            if (hazardsnohsc.ID > 0)
            {
                return LoadObject(hazardsnohsc);
            }
            else
            {
                return null;
            }
        }


        /// <summary>
        /// Selects HazardsNOHSC records from the database by the specified field
        /// </summary>
        /// <returns>A List containing HazardsNOHSC objects.</returns>
        public static List<HazardsNOHSC> SelectBy(Constants.HazardsNOHSCFields fieldName, object value)
        {
            // Filters on one column with equality. The result is an empty list when nothing
            // matches.
            List<HazardsNOHSC> hazardsNOHSCs =
                new List<HazardsNOHSC>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                // The enum member name becomes the column name, so every member of
                // HazardsNOHSCFields must match a column of HazardsNOHSC.
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    hazardsNOHSCs.Add(ToObject(reader));
                }
            }
            return LoadObjects(hazardsNOHSCs);
        }


        /// <summary>
        /// Selects HazardsNOHSC records from the database by the specified field and operator type
        /// </summary>
        /// <returns>A List containing HazardsNOHSC objects.</returns>
        public static List<HazardsNOHSC> SelectBy(Constants.HazardsNOHSCFields fieldName, string operatorType, object value)
        {
            // The comparison operator is supplied by the caller.
            List<HazardsNOHSC> hazardsNOHSCs =
                new List<HazardsNOHSC>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                // operatorType is inserted into the SQL text as given. It must be an operator the
                // database accepts, for example "=", "<>" or "LIKE".
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    hazardsNOHSCs.Add(ToObject(reader));
                }
            }
            return LoadObjects(hazardsNOHSCs);
        }


        /// <summary>
        /// Selects HazardsNOHSC records from the database by the specified field and sorts the entire result set by the sort field.
        /// </summary>
        /// <returns>A List containing HazardsNOHSC objects.</returns>
        public static List<HazardsNOHSC> SelectBy(Constants.HazardsNOHSCFields fieldName, object value, Constants.HazardsNOHSCFields sortField)
        {
            // Equality filter. The list keeps the order in which the database sorted the rows.
            List<HazardsNOHSC> hazardsNOHSCs =
                new List<HazardsNOHSC>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                // The sort column name comes from an enum name, like the filter column. The sort
                // is ascending by default.
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    hazardsNOHSCs.Add(ToObject(reader));
                }
            }
            return LoadObjects(hazardsNOHSCs);
        }


        /// <summary>
        /// Selects HazardsNOHSC records from the database by the specified field and operator type and sorts the entire result set by the sort field.
        /// </summary>
        /// <returns>A List containing HazardsNOHSC objects.</returns>
        public static List<HazardsNOHSC> SelectBy(Constants.HazardsNOHSCFields fieldName, string operatorType, object value, Constants.HazardsNOHSCFields sortField)
        {
            // Caller-supplied operator combined with database-side sorting.
            List<HazardsNOHSC> hazardsNOHSCs =
                new List<HazardsNOHSC>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    hazardsNOHSCs.Add(ToObject(reader));
                }
            }
            return LoadObjects(hazardsNOHSCs);
        }


        /// <summary>
        /// Saves a new HazardsNOHSC record to the database.
        /// </summary>
        /// <param name="ref HazardsNOHSC">HazardsNOHSC object to be saved.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Insert(ref HazardsNOHSC hazardsnohsc)
        {
            // Adds a row and writes the assigned identity back to hazardsnohsc.ID.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns only the identity created by this insert, and it is
                // returned through @ID.
                string sqlStatement =
                    "INSERT INTO " + _tableName + " (" + _Description + ", " + _BackColor1 + ", " + _BackColor2 + ", " + _ForeColor + ", " + _Font + ", " + _FontStyle + ", " + _Symbol + ") VALUES (@Description, @BackColor1, @BackColor2, @ForeColor, @Font, @FontStyle, @Symbol) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "Description", hazardsnohsc.Description);
                AddParameter(command, "BackColor1", hazardsnohsc.BackColor1);
                AddParameter(command, "BackColor2", hazardsnohsc.BackColor2);
                AddParameter(command, "ForeColor", hazardsnohsc.ForeColor);
                AddParameter(command, "Font", hazardsnohsc.Font);
                AddParameter(command, "FontStyle", hazardsnohsc.FontStyle);
                // The symbol is sent with DbType.Binary so the image column receives raw bytes.
                // The value comes from the entity's Symbol property.
                AddParameter(command, "Symbol", imageToByteArray(hazardsnohsc.Symbol), DbType.Binary);
                // Output parameter that is filled once the statement has run. No input value is
                // needed.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference is held so the new key can be read after ExecuteNonQuery. The name
                // must match the one registered above.
                IDataParameter idParam = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // The cast needs an Int32 value. It throws if no identity came back.
                hazardsnohsc.ID = (Int32)idParam.Value;
            }
            // True when at least one row was inserted.
            return (result > 0);
        }


        /// <summary>
        /// Updates a HazardsNOHSC record in the database.
        /// </summary>
        /// <param name="HazardsNOHSC">HazardsNOHSC object to be updated.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Update(HazardsNOHSC hazardsnohsc)
        {
            // Rewrites all seven data columns, including the symbol image, for the row that
            // matches the ID.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement =
                    "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _BackColor1 + "=@BackColor1, " + _BackColor2 + "=@BackColor2, " + _ForeColor + "=@ForeColor, " + _Font + "=@Font, " + _FontStyle + "=@FontStyle, " + _Symbol + "=@Symbol WHERE " + _ID + "=@ID";
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", hazardsnohsc.ID);
                AddParameter(command, "Description", hazardsnohsc.Description);
                AddParameter(command, "BackColor1", hazardsnohsc.BackColor1);
                AddParameter(command, "BackColor2", hazardsnohsc.BackColor2);
                AddParameter(command, "ForeColor", hazardsnohsc.ForeColor);
                AddParameter(command, "Font", hazardsnohsc.Font);
                AddParameter(command, "FontStyle", hazardsnohsc.FontStyle);
                // The symbol is bound as binary, the same way as on insert, so the stored form
                // stays consistent between insert and update.
                AddParameter(command, "Symbol", imageToByteArray(hazardsnohsc.Symbol), DbType.Binary);
                connection.Open();
                // The count is 0 when no row has this ID, and the method then returns false.
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }


        /// <summary>
        /// Deletes a HazardsNOHSC record from the database.
        /// </summary>
        /// <param name="HazardsNOHSC">HazardsNOHSC object to be deleted.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Delete(HazardsNOHSC hazardsnohsc)
        {
            // Removes the row with this ID. Returns false if it does not exist.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", hazardsnohsc.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }


        /// <summary>
        /// Converts from database record to object.
        /// </summary>
        /// <param name="reader">IDataReader object containing the recordset from the database.</param>
        /// <returns>A HazardsNOHSC object loaded with data.</returns>
        private static HazardsNOHSC ToObject(IDataReader reader)
        {
            // Maps one reader row to a HazardsNOHSC, reading every column by name.
            HazardsNOHSC hazardsnohsc =
                new HazardsNOHSC();
            // ID must be non-null integer text. Otherwise int.Parse throws.
            hazardsnohsc.ID =
                int.Parse(
                reader[_ID].ToString());
            // NULL columns are skipped and keep the defaults set by the constructor.
            if (reader[_Description] != DBNull.Value)
            {
                hazardsnohsc.Description = reader[_Description].ToString();
            }
            if (reader[_BackColor1] != DBNull.Value)
            {
                // The colours, the font and the font style are kept as their text form. Converting
                // them for drawing is left to the caller.
                hazardsnohsc.BackColor1 = reader[_BackColor1].ToString();
            }
            if (reader[_BackColor2] != DBNull.Value)
            {
                hazardsnohsc.BackColor2 = reader[_BackColor2].ToString();
            }
            if (reader[_ForeColor] != DBNull.Value)
            {
                hazardsnohsc.ForeColor = reader[_ForeColor].ToString();
            }
            if (reader[_Font] != DBNull.Value)
            {
                hazardsnohsc.Font = reader[_Font].ToString();
            }
            if (reader[_FontStyle] != DBNull.Value)
            {
                hazardsnohsc.FontStyle = reader[_FontStyle].ToString();
            }
            // A NULL symbol leaves the property at its default instead of trying to build an
            // image.
            if (reader[_Symbol] != DBNull.Value)
            {
                // The column must come back as a byte array, or this cast throws. byteArrayToImage
                // turns the bytes into an image.
                hazardsnohsc.Symbol = byteArrayToImage((byte[])reader[_Symbol]);
            }
            return hazardsnohsc;
        }


        /// <summary>
        /// Returns the same instance unchanged.
        /// </summary>
        private static HazardsNOHSC LoadObject(HazardsNOHSC hazardsnohsc)
        {
            HazardsNOHSC obj =
                hazardsnohsc;
            return obj;
        }


        /// <summary>
        /// Copies the references into a new list. The instances are shared with the input list.
        /// </summary>
        private static List<HazardsNOHSC> LoadObjects(List<HazardsNOHSC> hazardsnohscs)
        {
            List<HazardsNOHSC> objs =
                new List<HazardsNOHSC>();
            foreach (HazardsNOHSC hazardsnohsc in hazardsnohscs)
            {
                objs.Add(LoadObject(hazardsnohsc));
            }
            return objs;
        }
    }
}
