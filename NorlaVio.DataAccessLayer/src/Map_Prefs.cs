/*
 * Maps rows of the Map_Prefs table to and from NorlaVio.BusinessEntities.Map_Prefs objects through
 * static ADO.NET calls. Each method opens its own connection from DataConnection, builds SQL text
 * from the column-name fields below, binds values with AddParameter and disposes the connection
 * when its using block ends. Every read path turns each row into an entity with ToObject and then
 * passes the result through LoadObject or LoadObjects before returning it. Insert, Update, Delete
 * and DeleteAll report success as "at least one row affected".
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// A class related to <c>Map_Prefs</c> database table
    /// </summary>
    public class Map_Prefs: DataAccessObject
    {
        /// <summary>
        /// Table and column names shared by every SQL string and by the reader lookups in ToObject,
        /// so each must match the database column exactly or ToObject fails at run time.
        /// </summary>
        private static string _tableName = "Map_Prefs";
        private static string _ID = "ID";
        private static string _AutoCalcGeo = "AutoCalcGeo";
        private static string _UseAssetAddress = "UseAssetAddress";
        private static string _UseCustomerAddress = "UseCustomerAddress";
        private static string _MapZoomLevel = "MapZoomLevel";
        private static string _MapProvider = "MapProvider";
        private static string _MapCentreLocation = "MapCentreLocation";
        private static string _MapMarkerImage = "MapMarkerImage";

        #region Methods

        /// <summary>
        /// Returns one entity per row of the table, in whatever order the database yields them; an
        /// empty table gives an empty list, not null.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectAll()
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            // The using block disposes the connection only after all rows are read, so the reader
            // stays usable throughout the loop.
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            // LoadObjects runs after the connection is disposed and copies the entities into a new
            // list.
            return LoadObjects(map_prefss);
        }

        /// <summary>
        /// Querys the data for the desired object instance.
        /// </summary>
        /// <param name="id">The ID.</param>
        public static NorlaVio.BusinessEntities.Map_Prefs SelectById(int id)
        {
            // Starts from a fresh entity so that, when no row matches, the ID check below sees
            // that entity's ID rather than a null reference.
            NorlaVio.BusinessEntities.Map_Prefs map_prefs = new NorlaVio.BusinessEntities.Map_Prefs();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // With the names above this builds "SELECT * FROM Map_Prefs WHERE ID=@ID", with
                // the id passed as a parameter rather than as text.
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, _ID, id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows share the ID, each overwrites the previous one, so the last row
                // read wins.
                while (reader.Read())
                {
                    map_prefs = ToObject(reader);
                }
            }

            // A missing row (or a stored ID of zero or below) makes the method return null, so
            // callers must null-check the result.
            if (map_prefs.ID > 0)
            {
                return LoadObject(map_prefs);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Querys the data for the desired object list.
        /// </summary>
        /// <param name="fieldName">Name of the field.</param>
        /// <param name="value">The value.</param>
        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName, object value)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum value is concatenated by its member name, so a member named
                // MapZoomLevel gives "WHERE MapZoomLevel = @value"; the enum names must therefore
                // match column names.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // Only the compared value is bound as a parameter; the column name is fixed into
                // the SQL text.
                AddParameter(cmd, "@value",value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }
            
            return LoadObjects(map_prefss);
        }

        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName, string operatorType, object value)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator string goes through CheckOperator before it is placed between the
                // column name and @value, e.g. a member MapZoomLevel with ">" would read "WHERE
                // MapZoomLevel > @value" if passed through as is.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " "+ CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }
        
        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName1, string operatorType1, object value1,
            NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both conditions are joined with a fixed AND, so a row must satisfy both; each
                // value gets its own parameter, @value1 and @value2.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }

        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName1, string operatorType1, object value1,
            string joinOperand, NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // joinOperand is inserted verbatim between the two conditions, so passing "OR"
                // returns rows matching either one, and "AND" behaves like the overload above.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }
        
        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1,
            NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2,
            NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName3, string operatorType3, object value3)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // No parentheses are added, so standard SQL precedence applies: with joinOperand1
                // "OR" and joinOperand2 "AND" the filter reads A OR (B AND C), not (A OR B) AND C.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  "
                    + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }
        
        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName, object value, NorlaVio.BusinessEntities.Constants.Map_PrefsFields sortField)
        {
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Same as the single-field equality query, but ORDER BY the sortField member name,
                // ascending by default in SQL.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }

        public static List<NorlaVio.BusinessEntities.Map_Prefs> SelectBy(NorlaVio.BusinessEntities.Constants.Map_PrefsFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.Map_PrefsFields sortField)
        {
           List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss = new  List<NorlaVio.BusinessEntities.Map_Prefs>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines the operator form of the filter with ORDER BY sortField, so results
                // come back sorted in ascending order.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    map_prefss.Add(ToObject(reader));
                }
            }

            return LoadObjects(map_prefss);
        }

        /// <summary>
        /// Add an <c>Map_Prefs</c> object to the database
        /// </summary>
        /// <param name="map_prefs"><c>Map_Prefs</c> object to add</param>
        /// <returns>Return <c>true</c> if insert succesfully</returns>
        public static bool Insert(ref NorlaVio.BusinessEntities.Map_Prefs map_prefs)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // ID is left out of the column list because the database supplies it; the trailing
                // SET assigns the new identity from SCOPE_IDENTITY to the output parameter @ID in
                // the same batch.
                string sql = "INSERT INTO " + _tableName
                    + " (" + _AutoCalcGeo + ", " + _UseAssetAddress + ", " + _UseCustomerAddress + ", " + _MapZoomLevel + ", " + _MapProvider + ", " + _MapCentreLocation + ", " + _MapMarkerImage + ""
                    + ") VALUES (@AutoCalcGeo, @UseAssetAddress, @UseCustomerAddress, @MapZoomLevel, @Mapprovider, @MapCentreLocation, @MapMarkerImage"
                    + ") SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "AutoCalcGeo", map_prefs.AutoCalcGeo);
                AddParameter(cmd, "UseAssetAddress", map_prefs.UseAssetAddress);
                AddParameter(cmd, "UseCustomerAddress", map_prefs.UseCustomerAddress);
                AddParameter(cmd, "MapZoomLevel", map_prefs.MapZoomLevel);
                AddParameter(cmd, "MapProvider", map_prefs.MapProvider);
                AddParameter(cmd, "MapCentreLocation", map_prefs.MapCentreLocation);
                AddParameter(cmd, "MapMarkerImage", map_prefs.MapMarkerImage);
                
                // The output parameter starts with no value and is filled by the database when the
                // batch runs, which is why it carries DbType.Int32 and ParameterDirection.Output.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is fetched by name so its Value can be read after ExecuteNonQuery
                // has run.
                IDataParameter ID = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                result = cmd.ExecuteNonQuery();
                // Writes the generated key back into the caller's object, which is why the entity
                // is passed by ref; the cast to int throws if the database returned no value.
                map_prefs.ID = (int)ID.Value;
            }

            // True when the INSERT reported at least one affected row.
            return result > 0;
        }

        /// <summary>
        /// Updates the specified map_prefs.
        /// </summary>
        /// <param name="map_prefs">The map_prefs.</param>
        public static bool Update(NorlaVio.BusinessEntities.Map_Prefs map_prefs)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Every non-key column is overwritten from the entity, and the row is chosen by
                // ID, so the entity's ID must already refer to an existing row.
                string sql = "UPDATE " + _tableName + " SET " + _AutoCalcGeo + "=@AutoCalcGeo, " + _UseAssetAddress + "=@UseAssetAddress, " + _UseCustomerAddress + "=@UseCustomerAddress, " + _MapZoomLevel + "=@MapZoomLevel, " + _MapProvider + "=@Mapprovider, " + _MapCentreLocation + "=@MapCentreLocation, " + _MapMarkerImage + "=@MapMarkerImage WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The ID parameter binds the WHERE clause; the remaining parameters supply the new
                // column values.
                AddParameter(cmd, "ID", map_prefs.ID);
                AddParameter(cmd, "AutoCalcGeo", map_prefs.AutoCalcGeo);
                AddParameter(cmd, "UseAssetAddress", map_prefs.UseAssetAddress);
                AddParameter(cmd, "UseCustomerAddress", map_prefs.UseCustomerAddress);
                AddParameter(cmd, "MapZoomLevel", map_prefs.MapZoomLevel);
                AddParameter(cmd, "MapProvider", map_prefs.MapProvider);
                AddParameter(cmd, "MapCentreLocation", map_prefs.MapCentreLocation);
                AddParameter(cmd, "MapMarkerImage", map_prefs.MapMarkerImage);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // False means no row had the given ID, so nothing changed.
            return result > 0;
        }

        /// <summary>
        /// Deletes the specified map_prefs.
        /// </summary>
        /// <param name="map_prefs">The map_prefs.</param>
        public static bool Delete(NorlaVio.BusinessEntities.Map_Prefs map_prefs)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the entity's ID is used; its other properties are ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", map_prefs.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row carried that ID, e.g. if it was already deleted.
            return result > 0;
        }

        /// <summary>
        /// Delete all <c>Map_Prefs</c> entries from the database
        /// </summary>
        /// <returns>Return <c>true</c> if deleted succesfully</returns>
        public static bool DeleteAll()
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // No WHERE clause: removes every row of the table in one statement.
                string sql = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // An already empty table affects zero rows and so yields false, even though the call
            // did not fail.
            return result > 0;
        }

        /// <summary>
        /// Transfere the DataReader to <c>Map_Prefs</c> object
        /// </summary>
        /// <param name="reader"></param>
        /// <returns>An instance of <c>Map_Prefs</c> object</returns>
        private static NorlaVio.BusinessEntities.Map_Prefs ToObject(IDataReader reader)
        {
            // Builds an entity from the reader's current row; it must be called only after Read
            // has returned true.
            NorlaVio.BusinessEntities.Map_Prefs map_prefs = new NorlaVio.BusinessEntities.Map_Prefs();
                        // ID is read without a DBNull check, so it must never be null; its text
                        // form is parsed, so a non-integer value throws FormatException.
                        map_prefs.ID = int.Parse(reader[_ID].ToString());
			// Each nullable column is checked against DBNull first; a null column leaves the
			// property at the value the new entity already holds. The text form must be one
			// Boolean.Parse accepts, such as "True" or "False", or a FormatException is thrown.
			if (reader[_AutoCalcGeo] != DBNull.Value)
			{				
			map_prefs.AutoCalcGeo = Boolean.Parse(reader[_AutoCalcGeo].ToString());
			}
		
			if (reader[_UseAssetAddress] != DBNull.Value)
			{				
			map_prefs.UseAssetAddress = Boolean.Parse(reader[_UseAssetAddress].ToString());
			}
		
			if (reader[_UseCustomerAddress] != DBNull.Value)
			{				
			map_prefs.UseCustomerAddress = Boolean.Parse(reader[_UseCustomerAddress].ToString());
			}
		
			// Zoom level and provider are parsed from text with int.Parse, so a stored value like
			// "12" works but "12.5" would throw FormatException.
			if (reader[_MapZoomLevel] != DBNull.Value)
			{				
			map_prefs.MapZoomLevel = int.Parse(reader[_MapZoomLevel].ToString());
			}
		
			if (reader[_MapProvider] != DBNull.Value)
			{				
			map_prefs.MapProvider = int.Parse(reader[_MapProvider].ToString());
			}
		
			// The two text columns are copied as their string form with no parsing.
			if (reader[_MapCentreLocation] != DBNull.Value)
			{				
			map_prefs.MapCentreLocation = reader[_MapCentreLocation].ToString();
			}
		
			if (reader[_MapMarkerImage] != DBNull.Value)
			{				
			map_prefs.MapMarkerImage = reader[_MapMarkerImage].ToString();
			}
				
            return map_prefs;
        }

        /// <summary>
        /// Loads the specified map_prefs.
        /// </summary>
        /// <param name="map_prefs">The map_prefs.</param>
        private static NorlaVio.BusinessEntities.Map_Prefs LoadObject(NorlaVio.BusinessEntities.Map_Prefs map_prefs)
        {
            // Returns the same instance unchanged; both SelectById and LoadObjects route every
            // entity through here before handing it back.
            return map_prefs;
        }

        /// <summary>
        /// Loads the objects.
        /// </summary>
        /// <param name="map_prefss">The map_prefss.</param>
        private static List<NorlaVio.BusinessEntities.Map_Prefs> LoadObjects(List<NorlaVio.BusinessEntities.Map_Prefs> map_prefss)
        {
            // Builds a new list with the same order and count as the input, each element passed
            // through LoadObject; an empty input gives an empty list.
            List<NorlaVio.BusinessEntities.Map_Prefs> map_prefssObj = new List<NorlaVio.BusinessEntities.Map_Prefs>();
            foreach (NorlaVio.BusinessEntities.Map_Prefs map_prefs in map_prefss)
            {
                map_prefssObj.Add(LoadObject(map_prefs));
            }
            return map_prefssObj;
        }       
        #endregion Methods 
    }
}
