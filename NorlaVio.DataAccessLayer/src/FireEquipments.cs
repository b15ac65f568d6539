using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>    
    /// Class contains properties and methods to access and modify
    /// the FireEquipment objects in the database.
    /// </summary>
    public class FireEquipments : DataAccessObject
    {
        #region Field Names
        /// <summary>
        /// Column names are kept in one place so the SQL text and the reader lookups in ToObject
        /// stay in step; renaming a column here changes both.
        /// </summary>
        private static string _tableName = "FireEquipments";
        private static string _ID = "ID";
        private static string _ParentID = "ParentID";
        private static string _FireType = "FireType";
        private static string _Location = "Location";
        private static string _Size = "Size";
        private static string _Rating = "Rating";
        private static string _LOC = "LOC";
        private static string _LastPressureTest = "LastPressureTest";
        private static string _NextPressureTest = "NextPressureTest";
        private static string _ServiceLevel = "ServiceLevel";
        private static string _Condition = "Condition";
        #endregion

        #region Methods
        /// <summary>    
        /// Method returns a list collection containing all FireEquipment objects.
        /// </summary>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        public static List<FireEquipment> SelectAll()
        {
            List<FireEquipment> fireequipments = new List<FireEquipment>();

            // The connection is disposed at the end of the using block, so the reader must be
            // fully consumed inside it. The reader itself is not disposed, and closing the
            // connection is what ends it.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ToObject expects the current row to hold every column named above, which SELECT
                // * supplies; a missing column makes the reader lookup throw.
                while (reader.Read()) { fireequipments.Add(ToObject(reader)); }
            }

            // LoadObjects returns a new list holding the same instances, so the caller never
            // receives the list that was filled here.
            return FireEquipments.LoadObjects(fireequipments);
        }

        /// <summary>    
        /// Select FireEquipment object by ID.
        /// </summary>
        /// <param name="id">System.Int32: FireEquipment ID</param>
        /// <returns>
        /// Type: FireEquipment
        /// </returns>
        public static FireEquipment SelectById(int id)
        {
            // The placeholder starts with the ID the FireEquipment type gives a new instance, and
            // that ID is what the check below uses to detect "no row found".
            FireEquipment fireequipment = new FireEquipment();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If the query returns several rows, the last one read wins; ID is expected to be
                // unique, so at most one row arrives.
                while (reader.Read()) { fireequipment = ToObject(reader); }
            }

            // Only a positive ID counts as found, so a row whose stored ID is zero or negative is
            // reported as missing and null is returned.
            if (fireequipment.ID > 0)
            {
                return FireEquipments.LoadObject(fireequipment);
            }

            return null;
        }

        /// <summary>    
        /// Select FireEquipment objects based on one set of criteria.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        public static List<FireEquipment> SelectBy(NorlaVio.BusinessEntities.Constants.FireEquipmentFields fieldName, object value)
        {
            List<FireEquipment> fireequipments = new List<FireEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum's name through ToString, so every
                // FireEquipmentFields member must spell a real column of this table. Only the
                // value is sent as a parameter.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                // The name is given here with its "@" prefix, while the other methods pass names
                // without it; the prefix handling is left to AddParameter.
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { fireequipments.Add(ToObject(reader)); }
            }
            return FireEquipments.LoadObjects(fireequipments);
        }

        /// <summary>    
        /// Select FireEquipment objects based on a criterion with a given operator.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="operatorType">System.String: Operator type for WHERE clause.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        public static List<FireEquipment> SelectBy(NorlaVio.BusinessEntities.Constants.FireEquipmentFields fieldName, string operatorType, object value)
        {
            List<FireEquipment> fireequipments = new List<FireEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as it stands and must be a valid SQL
                // comparison such as "=", "<" or "LIKE". The value still goes through @value.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { fireequipments.Add(ToObject(reader)); }
            }
            return FireEquipments.LoadObjects(fireequipments);
        }

        /// <summary>    
        /// Select FireEquipment objects based on a set of criteria and sorted by
        /// a specified field.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <param name="sortField">Data.Field: Field to sort by.</param>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        public static List<FireEquipment> SelectBy(NorlaVio.BusinessEntities.Constants.FireEquipmentFields fieldName, object value, NorlaVio.BusinessEntities.Constants.FireEquipmentFields sortField)
        {
            List<FireEquipment> fireequipments = new List<FireEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Sorting is ascending by default; sortField, like fieldName, is put into the text
                // through the enum name.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { fireequipments.Add(ToObject(reader)); }
            }
            return FireEquipments.LoadObjects(fireequipments);
        }

        /// <summary>    
        /// Select FireEquipment objects based on a criterion with a given operator and
        /// sorted by a specified field.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="operatorType">System.String: Operator type for WHERE clause.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <param name="sortField">Data.Field: Field to sort by.</param>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        public static List<FireEquipment> SelectBy(NorlaVio.BusinessEntities.Constants.FireEquipmentFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.FireEquipmentFields sortField)
        {
            List<FireEquipment> fireequipments = new List<FireEquipment>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // This combines the caller's operator with ordering; the same rules apply to
                // operatorType and to both enum names as in the overloads above.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { fireequipments.Add(ToObject(reader)); }
            }
            return FireEquipments.LoadObjects(fireequipments);
        }

        /// <summary>    
        /// Method adds a new database record for this object. After record creation,
        /// SCOPE_IDENTITY is retrieved and passed to the input ref FireEquipment object
        /// for database entry traceability.
        /// </summary>
        /// <param name="fireequipment">Type: FireEquipment</param>
        /// <returns>
        /// Type: Boolean: TRUE = entry added successfully; FALSE = entry not added successfully
        /// </returns>
        public static bool Insert(ref FireEquipment fireequipment)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The INSERT and the SET run as one batch on one command, so SCOPE_IDENTITY
                // returns the identity produced by this INSERT and not one from another session.
                // ID is left out of the column list because the database generates it.
                string cmdText = "INSERT INTO " + _tableName + " (" + _ParentID + ", " + _FireType + ", " + _Location + ", " + _Size + ", " + _Rating + ", " + _LOC + ", " + _LastPressureTest + ", " + _NextPressureTest + ", " + _ServiceLevel + ", " + _Condition + ") VALUES (@ParentID, @FireType, @Location, @Size, @Rating, @LOC, @LastPressureTest, @NextPressureTest, @ServiceLevel, @Condition) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "ParentID", fireequipment.ParentID);
                AddParameter(cmd, "FireType", fireequipment.FireType);
                AddParameter(cmd, "Location", fireequipment.Location);
                AddParameter(cmd, "Size", fireequipment.Size);
                AddParameter(cmd, "Rating", fireequipment.Rating);
                AddParameter(cmd, "LOC", fireequipment.LOC);
                AddParameter(cmd, "LastPressureTest", fireequipment.LastPressureTest);
                AddParameter(cmd, "NextPressureTest", fireequipment.NextPressureTest);
                AddParameter(cmd, "ServiceLevel", fireequipment.ServiceLevel);
                AddParameter(cmd, "Condition", fireequipment.Condition);
                // The output parameter is declared as Int32 with no value, so the database fills
                // it with the new identity once the batch runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read after
                // ExecuteNonQuery fills it.
                IDataParameter newId = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                // rowsAffected counts the rows the INSERT affected, which here is at most one.
                rowsAffected = cmd.ExecuteNonQuery();
                // The cast to int assumes SCOPE_IDENTITY produced a value; a DBNull result would
                // make the unboxing throw. Because the argument is passed by ref, the caller sees
                // the new ID.
                fireequipment.ID = (int)newId.Value;
            }

            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method modifies an existing database record for this object.
        /// </summary>
        /// <param name="fireequipment">Type: FireEquipment</param>
        /// <returns>
        /// Type: Boolean: TRUE = entry modified successfully; FALSE = entry not
        /// modified successfully.
        /// </returns>
        public static bool Update(FireEquipment fireequipment)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, so any property left at
                // its default is written back over the stored value.
                string cmdText = "UPDATE " + _tableName + " SET " + _ParentID + "=@ParentID, " + _FireType + "=@FireType, " + _Location + "=@Location, " + _Size + "=@Size, " + _Rating + "=@Rating, " + _LOC + "=@LOC, " + _LastPressureTest + "=@LastPressureTest, " + _NextPressureTest + "=@NextPressureTest, " + _ServiceLevel + "=@ServiceLevel, " + _Condition + "=@Condition WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                // ID is added first although it appears last in the text; this works as long as
                // AddParameter binds by name rather than by position.
                AddParameter(cmd, "ID", fireequipment.ID);
                AddParameter(cmd, "ParentID", fireequipment.ParentID);
                AddParameter(cmd, "FireType", fireequipment.FireType);
                AddParameter(cmd, "Location", fireequipment.Location);
                AddParameter(cmd, "Size", fireequipment.Size);
                AddParameter(cmd, "Rating", fireequipment.Rating);
                AddParameter(cmd, "LOC", fireequipment.LOC);
                AddParameter(cmd, "LastPressureTest", fireequipment.LastPressureTest);
                AddParameter(cmd, "NextPressureTest", fireequipment.NextPressureTest);
                AddParameter(cmd, "ServiceLevel", fireequipment.ServiceLevel);
                AddParameter(cmd, "Condition", fireequipment.Condition);
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False means no row matched the ID, for example when the object was never inserted or
            // has already been deleted.
            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method for this object's record deletion.
        /// </summary>
        /// <param name="fireequipment">Type: FireEquipment</param>
        /// <returns>
        /// Type: Boolean: TRUE = record deleted successfully; FALSE = record not
        /// deleted successfully.
        /// </returns>
        public static bool Delete(FireEquipment fireequipment)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only ID is used to find the row; the other properties of the object are ignored.
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "ID", fireequipment.ID);
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method maps the properties of the passed in IDataReader object to a new
        /// FireEquipment object.
        /// </summary>
        /// <param name="reader">Type: IDataReader</param>
        /// <returns>
        /// Type: FireEquipment
        /// </returns>
        private static FireEquipment ToObject(IDataReader reader)
        {
            FireEquipment fireequipment = new FireEquipment();
            // ID is parsed with no DBNull check, so a null ID makes int.Parse throw.
            fireequipment.ID = int.Parse(reader[_ID].ToString());
            if (reader[_ParentID] != DBNull.Value)
                fireequipment.ParentID = int.Parse(reader[_ParentID].ToString());
            if (reader[_FireType] != DBNull.Value)
                fireequipment.FireType = reader[_FireType].ToString();
            if (reader[_Location] != DBNull.Value)
                fireequipment.Location = reader[_Location].ToString();
            if (reader[_Size] != DBNull.Value)
                fireequipment.Size = reader[_Size].ToString();
            if (reader[_Rating] != DBNull.Value)
                fireequipment.Rating = reader[_Rating].ToString();
            // bool.Parse accepts only the text "True" or "False", which is what ToString gives for
            // a bit column read as Boolean.
            if (reader[_LOC] != DBNull.Value)
                fireequipment.LOC = bool.Parse(reader[_LOC].ToString());
            // DateTime.Parse works on the ToString form of the value under the current culture, so
            // the round trip depends on both using the same culture settings.
            if (reader[_LastPressureTest] != DBNull.Value)
                fireequipment.LastPressureTest = DateTime.Parse(reader[_LastPressureTest].ToString());
            if (reader[_NextPressureTest] != DBNull.Value)
                fireequipment.NextPressureTest = DateTime.Parse(reader[_NextPressureTest].ToString());
            if (reader[_ServiceLevel] != DBNull.Value)
                fireequipment.ServiceLevel = reader[_ServiceLevel].ToString();
            if (reader[_Condition] != DBNull.Value)
                fireequipment.Condition = reader[_Condition].ToString();
            return fireequipment;
        }

        /// <summary>    
        /// Method returns the passed in FireEquipment object.
        /// </summary>
        /// <returns>
        /// Type: FireEquipment
        /// </returns>
        private static FireEquipment LoadObject(FireEquipment fireequipment)
        {
            // The object is returned as it is, with no copy made, so the list and the caller share
            // the same instances.
            return fireequipment;
        }

        /// <summary>    
        /// Method loads each object of a List[T] collection
        /// of FireEquipment objects into a new list.
        /// </summary>
        /// <param name="fireequipments">System.Collections.Generic.List[FireEquipment]: List of FireEquipment objects.</param>
        /// <returns>
        /// Type: List[FireEquipment]
        /// </returns>
        private static List<FireEquipment> LoadObjects(List<FireEquipment> fireequipments)
        {
            List<FireEquipment> objFireEquipments = new List<FireEquipment>();
            foreach (FireEquipment fireequipment in fireequipments)
            {
                objFireEquipments.Add(FireEquipments.LoadObject(fireequipment));
            }
            return objFireEquipments;
        }
        #endregion
    }
}
