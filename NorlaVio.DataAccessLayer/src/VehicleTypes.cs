using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data.Common;
using System.Data;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// DataAccess object for VehicleType.
    /// </summary>
    public class VehicleTypes : DataAccessObject
    {
        /// <summary>
        /// Column names used in the SQL text below; each must match the VehicleTypes table exactly,
        /// and ToObject reads the reader by these same names.
        /// </summary>
        private static string _tableName = "VehicleTypes";
        private static string _ID = "ID";
        private static string _VehicleCode = "VehicleCode";
        private static string _Description = "Description";
		
        /// <summary>
        /// Selects all records as a List of VehicleType.
        /// </summary>
        /// <returns>A generic list of VehicleType.</returns>
        public static List<VehicleType> SelectAll()
        {
            // An empty table yields an empty list, never null.
            List<VehicleType> vehicletypes = new List<VehicleType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletypes.Add(ToObject(reader));
                }
            }
            // LoadObjects returns a new list that holds the same instances read here.
            return LoadObjects(vehicletypes);
        }
        
        /// <summary>
        /// Get record from database for ID.
        /// </summary>
        /// <param name="id">Int32 ID.</param>
        /// <returns>VehicleType.</returns>
        public static VehicleType SelectById(int id)
        {
            // Placeholder with ID 0; if no row matches, it stays in place and the check below
            // turns it into null.
            VehicleType vehicletype = new VehicleType();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                AddParameter(cmd, "ID", id); // SQL Injection Prevention with SQL Parameters
               
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ID is the key, so at most one row is expected; if more came back, the last one
                // read would win.
                while (reader.Read())
                {
                    vehicletype = ToObject(reader);
                }
            }
            
            // IDs from the table are taken to be positive, so ID 0 means nothing was found and the
            // caller gets null.
            if (vehicletype.ID > 0)
            {
                return LoadObject(vehicletype);
            }
            else
            {
                return null;
            }
        }
        
        /// <summary>
        /// Gets records from the database for a specific field and its value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="value">Value to be searched.</param>
        /// <returns>VehicleType.</returns>
        public static List<VehicleType> SelectBy(Constants.VehicleTypeFields fieldName, object value)
        {
            List<VehicleType> vehicletypes = new List<VehicleType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum's ToString, so each VehicleTypeFields member
                // must be spelled exactly like its column. Only the value goes in as a parameter.
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters
                
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletypes);
        }

        /// <summary>
        /// Gets records from the database for a specific field with the Operator and value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="operatorType">Operator type for query (ie: =, like, &gt;, &lt;, etc.).</param>
        /// <param name="value">Value to be searched.</param>
        /// <returns>VehicleType.</returns>
        public static List<VehicleType> SelectBy(Constants.VehicleTypeFields fieldName, String operatorType, object value)
        {
            List<VehicleType> vehicletypes = new List<VehicleType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as given, so it must be a valid SQL
                // comparison such as "=" or "like". For "like", wildcards such as "%abc%" belong
                // in value.
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters
                
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletypes);
        }

        /// <summary>
        /// Gets records from the database for a specific field and its value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="value">Value to be searched.</param>
        /// <param name="sortField">Name of the field to be used in the Order by.</param>
        /// <returns>VehicleType.</returns>
        public static List<VehicleType> SelectBy(Constants.VehicleTypeFields fieldName, object value, Constants.VehicleTypeFields sortField)
        {
            List<VehicleType> vehicletypes = new List<VehicleType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Sort order is the default ascending on the enum-named column.
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletypes);
        }

        /// <summary>
        /// Gets records from the database for a specific field with the Operator and value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="operatorType">Operator type for query (ie: =, like, &gt;, &lt;, etc.).</param>
        /// <param name="value">Value to be searched.</param>
        /// <param name="sortField">Name of the field to be used in the Order by.</param>
        /// <returns>VehicleType.</returns>
        public static List<VehicleType> SelectBy(Constants.VehicleTypeFields fieldName, String operatorType, object value, Constants.VehicleTypeFields sortField)
        {
            List<VehicleType> vehicletypes = new List<VehicleType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the operator form with ORDER BY; the same naming rules apply to both
                // enum values.
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters
                
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletypes.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletypes);
        }
        
        /// <summary>
        /// Inserts a record and returns true if successful and sets the ID property back to the object that was passed in.
        /// </summary>
        /// <param name="vehicletype">The vehicletype to be inserted.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Insert(ref VehicleType vehicletype)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list because the table generates it. SCOPE_IDENTITY
                // returns the identity made by this INSERT within the same batch.
                string queryString = "INSERT INTO " + _tableName +
                 " (" + _VehicleCode + ", " + _Description + ")" +
                 " VALUES (@VehicleCode, @Description)" +
                 " SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, queryString);

                AddParameter(cmd, "VehicleCode", vehicletype.VehicleCode);
                AddParameter(cmd, "Description", vehicletype.Description);
                // Output parameter that receives the new identity; its name must match @ID in the
                // SQL text.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference is kept so the value can be read after ExecuteNonQuery, because
                // output values are only filled in once the command has run.
                IDataParameter param = (IDataParameter)cmd.Parameters["ID"];
                                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // The new key is written back into the caller's object, which is why the parameter
                // is passed by ref. The cast expects the output to hold an int.
                vehicletype.ID = (int)param.Value;
            }
            
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// Updates a record and returns true if successful.
        /// </summary>
        /// <param name="vehicletype">The vehicletype to be updated.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Update(VehicleType vehicletype)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both columns are overwritten, so a null VehicleCode or Description on the object
                // replaces the stored value.
                string queryString = "UPDATE " + _tableName + " SET " + _VehicleCode + "=@VehicleCode, " + _Description + "=@Description WHERE " + _ID + "=@ID";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "ID", vehicletype.ID);
                AddParameter(cmd, "VehicleCode", vehicletype.VehicleCode);
                AddParameter(cmd, "Description", vehicletype.Description);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False when no row has this ID.
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// Deletes a record and returns true if successful.
        /// </summary>
        /// <param name="vehicletype">The vehicletype to be deleted.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Delete(VehicleType vehicletype)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection()) 
            {
                // Only ID is used; the other fields of the passed object are ignored.
                string queryString = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "ID", vehicletype.ID);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// ToObjects Takes an IDataReader and converts it to an VehicleType.  It is used by the select methods.
        /// </summary>
        /// <param name="reader">The IDataReader to be converted.</param>
        /// <returns>Returns a new VehicleType.</returns>
        private static VehicleType ToObject(IDataReader reader)
        {
            VehicleType vehicletype = new VehicleType();
            
            // ID is parsed without a DBNull check, so the column must never be null.
            vehicletype.ID = int.Parse(reader[_ID].ToString());
            // A null column leaves the entity's default value in place rather than an empty
            // string.
            if (reader[_VehicleCode] != System.DBNull.Value) { vehicletype.VehicleCode = reader[_VehicleCode].ToString(); }
            if (reader[_Description] != System.DBNull.Value) { vehicletype.Description = reader[_Description].ToString(); }
            
            return vehicletype;
        }

        /// <summary>
        /// LoadObject takes an VehicleType and loads the references.
        /// </summary>
        /// <param name="vehicletype">VehicleType that contains only the ID field.</param>
        /// <returns>VehicleType containing all values.</returns>
        private static VehicleType LoadObject(VehicleType vehicletype)
        {
            // Returns the same instance unchanged; no references are loaded here.
            return vehicletype;
        }
        
        /// <summary>
        /// LoadObjects takes a List of VehicleType and cycles through the object and loads the references.
        /// </summary>
        /// <param name="vehicletypes">List of VehicleType.</param>
        /// <returns>List of VehicleType containing all values.</returns>
        private static List<VehicleType> LoadObjects(List<VehicleType> vehicletypes)
        {
            // A new list is built, but it holds the same objects as the input list.
            List<VehicleType> tempVehicleTypes = new List<VehicleType>();
            
            foreach (VehicleType vehicletype in vehicletypes)
            {
                tempVehicleTypes.Add(LoadObject(vehicletype));
            }
            
            return tempVehicleTypes;
        }
    }
}
