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
    /// DataAccess object for VehicleTransaction.
    /// </summary>
    public class VehicleTransactions : DataAccessObject
    {
        /// <summary>
        /// Column names used in the SQL text below; each must match the VehicleTransactions table
        /// exactly, and ToObject reads the reader by these same names.
        /// </summary>
        private static string _tableName = "VehicleTransactions";
        private static string _ID = "ID";
        private static string _VehicleID = "VehicleID";
        private static string _TransDate = "TransDate";
        private static string _TransType = "TransType";
        private static string _GLCode = "GLCode";
        private static string _TransTotal = "TransTotal";
        private static string _KeyID = "KeyID";
        private static string _LocationID = "LocationID";
        private static string _EmpID = "EmpID";
        private static string _BowserReading = "BowserReading";
        private static string _Litres = "Litres";
        private static string _Hours = "Hours";
        private static string _Kilometres = "Kilometres";
        private static string _Tonnes = "Tonnes";
		
        /// <summary>
        /// Selects all records as a List of VehicleTransaction.
        /// </summary>
        /// <returns>A generic list of VehicleTransaction.</returns>
        public static List<VehicleTransaction> SelectAll()
        {
            // An empty table yields an empty list, never null.
            List<VehicleTransaction> vehicletransactions = new List<VehicleTransaction>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column is read, so ToObject needs each named column present in the result
                // set.
                string queryString = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletransactions.Add(ToObject(reader));
                }
            }
            // LoadObjects returns a new list that holds the same instances read here.
            return LoadObjects(vehicletransactions);
        }
        
        /// <summary>
        /// Get record from database for ID.
        /// </summary>
        /// <param name="id">Int32 ID.</param>
        /// <returns>VehicleTransaction.</returns>
        public static VehicleTransaction SelectById(int id)
        {
            // Placeholder with ID 0; if no row matches, it stays in place and the check below
            // turns it into null.
            VehicleTransaction vehicletransaction = new VehicleTransaction();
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
                    vehicletransaction = ToObject(reader);
                }
            }
            
            // IDs from the table are taken to be positive, so ID 0 means nothing was found and the
            // caller gets null rather than an empty object.
            if (vehicletransaction.ID > 0)
            {
                return LoadObject(vehicletransaction);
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
        /// <returns>VehicleTransaction.</returns>
        public static List<VehicleTransaction> SelectBy(Constants.VehicleTransactionFields fieldName, object value)
        {
            List<VehicleTransaction> vehicletransactions = new List<VehicleTransaction>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum's ToString, so each VehicleTransactionFields
                // member must be spelled exactly like its column. Only the value goes in as a
                // parameter.
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters
                
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // No matching rows gives an empty list.
                    vehicletransactions.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletransactions);
        }

        /// <summary>
        /// Gets records from the database for a specific field with the Operator and value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="operatorType">Operator type for query (ie: =, like, &gt;, &lt;, etc.).</param>
        /// <param name="value">Value to be searched.</param>
        /// <returns>VehicleTransaction.</returns>
        public static List<VehicleTransaction> SelectBy(Constants.VehicleTransactionFields fieldName, String operatorType, object value)
        {
            List<VehicleTransaction> vehicletransactions = new List<VehicleTransaction>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as given, so it must be a valid SQL
                // comparison such as "=", ">" or "like". For "like", the wildcards go in value,
                // for example "%abc%".
                string queryString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "@value", value); // SQL Injection Prevention with SQL Parameters
                
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    vehicletransactions.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletransactions);
        }

        /// <summary>
        /// Gets records from the database for a specific field and its value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="value">Value to be searched.</param>
        /// <param name="sortField">Name of the field to be used in the Order by.</param>
        /// <returns>VehicleTransaction.</returns>
        public static List<VehicleTransaction> SelectBy(Constants.VehicleTransactionFields fieldName, object value, Constants.VehicleTransactionFields sortField)
        {
            List<VehicleTransaction> vehicletransactions = new List<VehicleTransaction>();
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
                    vehicletransactions.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletransactions);
        }

        /// <summary>
        /// Gets records from the database for a specific field with the Operator and value.
        /// </summary>
        /// <param name="fieldName">Field name for the Where clause.</param>
        /// <param name="operatorType">Operator type for query (ie: =, like, &gt;, &lt;, etc.).</param>
        /// <param name="value">Value to be searched.</param>
        /// <param name="sortField">Name of the field to be used in the Order by.</param>
        /// <returns>VehicleTransaction.</returns>
        public static List<VehicleTransaction> SelectBy(Constants.VehicleTransactionFields fieldName, String operatorType, object value, Constants.VehicleTransactionFields sortField)
        {
            List<VehicleTransaction> vehicletransactions = new List<VehicleTransaction>();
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
                    vehicletransactions.Add(ToObject(reader));
                }
            }
            return LoadObjects(vehicletransactions);
        }
        
        /// <summary>
        /// Inserts a record and returns true if successful and sets the ID property back to the object that was passed in.
        /// </summary>
        /// <param name="vehicletransaction">The vehicletransaction to be inserted.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Insert(ref VehicleTransaction vehicletransaction)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list because the table generates it. SCOPE_IDENTITY
                // in the same batch returns the identity made by this INSERT, not one made by a
                // trigger in another scope.
                string queryString = "INSERT INTO " + _tableName +
                 " (" + _VehicleID + ", " + _TransDate + ", " + _TransType + ", " + _GLCode + ", " + _TransTotal + ", " + _KeyID + ", " + _LocationID + ", " + _EmpID + ", " + _BowserReading + ", " + _Litres + ", " + _Hours + ", " + _Kilometres + ", " + _Tonnes + ")" +
                 " VALUES (@VehicleID, @TransDate, @TransType, @GLCode, @TransTotal, @KeyID, @LocationID, @EmpID, @BowserReading, @Litres, @Hours, @Kilometres, @Tonnes)" +
                 " SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, queryString);

                AddParameter(cmd, "VehicleID", vehicletransaction.VehicleID);
                AddParameter(cmd, "TransDate", vehicletransaction.TransDate);
                AddParameter(cmd, "TransType", vehicletransaction.TransType);
                AddParameter(cmd, "GLCode", vehicletransaction.GLCode);
                AddParameter(cmd, "TransTotal", vehicletransaction.TransTotal);
                AddParameter(cmd, "KeyID", vehicletransaction.KeyID);
                AddParameter(cmd, "LocationID", vehicletransaction.LocationID);
                AddParameter(cmd, "EmpID", vehicletransaction.EmpID);
                AddParameter(cmd, "BowserReading", vehicletransaction.BowserReading);
                AddParameter(cmd, "Litres", vehicletransaction.Litres);
                AddParameter(cmd, "Hours", vehicletransaction.Hours);
                AddParameter(cmd, "Kilometres", vehicletransaction.Kilometres);
                AddParameter(cmd, "Tonnes", vehicletransaction.Tonnes);
                // Output parameter that receives the new identity; its name must match @ID in the
                // SQL text.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference is kept so the value can be read after execution, because output
                // values are only filled in once the command has run.
                IDataParameter param = (IDataParameter)cmd.Parameters["ID"];
                                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // The new key is written back into the caller's object, which is why the parameter
                // is passed by ref. The cast expects the output to hold an int.
                vehicletransaction.ID = (int)param.Value;
            }
            
            // True once the INSERT has affected at least one row.
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// Updates a record and returns true if successful.
        /// </summary>
        /// <param name="vehicletransaction">The vehicletransaction to be updated.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Update(VehicleTransaction vehicletransaction)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten, so the caller must pass a fully populated
                // object; fields left at their defaults replace the stored values. Parameters are
                // bound by name, so the order in SET does not have to follow the AddParameter
                // calls.
                string queryString = "UPDATE " + _tableName + " SET " + _VehicleID + "=@VehicleID, " + _TransDate + "=@TransDate, " + _TransType + "=@TransType, " + _GLCode + "=@GLCode, " + _TransTotal + "=@TransTotal, " + _KeyID + "=@KeyID, " + _LocationID + "=@LocationID, " + _EmpID + "=@EmpID, " + _BowserReading + "=@BowserReading, " + _Litres + "=@Litres, " + _Hours + "=@Hours, " + _Tonnes + "=@Tonnes, " + _Kilometres + "=@Kilometres WHERE " + _ID + "=@ID";
                
                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "ID", vehicletransaction.ID);
                AddParameter(cmd, "VehicleID", vehicletransaction.VehicleID);
                AddParameter(cmd, "TransDate", vehicletransaction.TransDate);
                AddParameter(cmd, "TransType", vehicletransaction.TransType);
                AddParameter(cmd, "GLCode", vehicletransaction.GLCode);
                AddParameter(cmd, "TransTotal", vehicletransaction.TransTotal);
                AddParameter(cmd, "KeyID", vehicletransaction.KeyID);
                AddParameter(cmd, "LocationID", vehicletransaction.LocationID);
                AddParameter(cmd, "EmpID", vehicletransaction.EmpID);
                AddParameter(cmd, "BowserReading", vehicletransaction.BowserReading);
                AddParameter(cmd, "Litres", vehicletransaction.Litres);
                AddParameter(cmd, "Hours", vehicletransaction.Hours);
                AddParameter(cmd, "Kilometres", vehicletransaction.Kilometres);
                AddParameter(cmd, "Tonnes", vehicletransaction.Tonnes);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False when no row has this ID; nothing is changed in that case.
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// Deletes a record and returns true if successful.
        /// </summary>
        /// <param name="vehicletransaction">The vehicletransaction to be deleted.</param>
        /// <returns>Returns true if successful.  Returns false if unsuccessful.</returns>
        public static bool Delete(VehicleTransaction vehicletransaction)
        {
            int rowsAffected = 0;
            using (IDbConnection connection = DataConnection.Connection()) 
            {
                // Only ID is used; every other field of the passed object is ignored.
                string queryString = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(connection, queryString);
                
                AddParameter(cmd, "ID", vehicletransaction.ID);
                
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            // False when no row had this ID.
            return (rowsAffected > 0);
        }
        
        /// <summary>
        /// ToObjects Takes an IDataReader and converts it to an VehicleTransaction.  It is used by the select methods.
        /// </summary>
        /// <param name="reader">The IDataReader to be converted.</param>
        /// <returns>Returns a new VehicleTransaction.</returns>
        private static VehicleTransaction ToObject(IDataReader reader)
        {
            VehicleTransaction vehicletransaction = new VehicleTransaction();
            
            // ID is parsed without a DBNull check, so the column must never be null.
            vehicletransaction.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is checked for DBNull first; a null leaves the entity's default
            // value in place. Values are converted by going through their string form and parsing
            // it back.
            if (reader[_VehicleID] != System.DBNull.Value) { vehicletransaction.VehicleID = int.Parse(reader[_VehicleID].ToString()); }
            // Date and decimal text is produced and parsed under the same current culture, so the
            // round trip matches within one process.
            if (reader[_TransDate] != System.DBNull.Value) { vehicletransaction.TransDate = DateTime.Parse(reader[_TransDate].ToString()); }
            if (reader[_TransType] != System.DBNull.Value) { vehicletransaction.TransType = int.Parse(reader[_TransType].ToString()); }
            if (reader[_GLCode] != System.DBNull.Value) { vehicletransaction.GLCode = int.Parse(reader[_GLCode].ToString()); }
            if (reader[_TransTotal] != System.DBNull.Value) { vehicletransaction.TransTotal = decimal.Parse(reader[_TransTotal].ToString()); }
            if (reader[_KeyID] != System.DBNull.Value) { vehicletransaction.KeyID = int.Parse(reader[_KeyID].ToString()); }
            if (reader[_LocationID] != System.DBNull.Value) { vehicletransaction.LocationID = int.Parse(reader[_LocationID].ToString()); }
            if (reader[_EmpID] != System.DBNull.Value) { vehicletransaction.EmpID = int.Parse(reader[_EmpID].ToString()); }
            if (reader[_BowserReading] != System.DBNull.Value) { vehicletransaction.BowserReading = decimal.Parse(reader[_BowserReading].ToString()); }
            if (reader[_Litres] != System.DBNull.Value) { vehicletransaction.Litres = decimal.Parse(reader[_Litres].ToString()); }
            if (reader[_Hours] != System.DBNull.Value) { vehicletransaction.Hours = decimal.Parse(reader[_Hours].ToString()); }
            if (reader[_Kilometres] != System.DBNull.Value) { vehicletransaction.Kilometres = decimal.Parse(reader[_Kilometres].ToString()); }
            if (reader[_Tonnes] != System.DBNull.Value) { vehicletransaction.Tonnes = decimal.Parse(reader[_Tonnes].ToString()); }
            
            return vehicletransaction;
        }

        /// <summary>
        /// LoadObject takes an VehicleTransaction and loads the references.
        /// </summary>
        /// <param name="vehicletransaction">VehicleTransaction that contains only the ID field.</param>
        /// <returns>VehicleTransaction containing all values.</returns>
        private static VehicleTransaction LoadObject(VehicleTransaction vehicletransaction)
        {
            // Returns the same instance unchanged; no references are loaded here, so anything
            // extra would be added at this point.
            return vehicletransaction;
        }
        
        /// <summary>
        /// LoadObjects takes a List of VehicleTransaction and cycles through the object and loads the references.
        /// </summary>
        /// <param name="vehicletransactions">List of VehicleTransaction.</param>
        /// <returns>List of VehicleTransaction containing all values.</returns>
        private static List<VehicleTransaction> LoadObjects(List<VehicleTransaction> vehicletransactions)
        {
            // A new list is built, but it holds the same objects as the input list.
            List<VehicleTransaction> tempVehicleTransactions = new List<VehicleTransaction>();
            
            foreach (VehicleTransaction vehicletransaction in vehicletransactions)
            {
                tempVehicleTransactions.Add(LoadObject(vehicletransaction));
            }
            
            return tempVehicleTransactions;
        }
    }
}
