/*
 * Maps rows of the EquipmentChargeRates table to EquipmentChargeRate objects and back through
 * static methods. Each method opens its own connection from DataConnection inside a using block,
 * builds SQL text from the static table and column names, binds values through the inherited
 * AddParameter helper and runs the command. Read methods turn each row into an object through
 * ToObject and then pass the results through LoadObject or LoadObjects before returning them.
 * Insert, Update and Delete report success as at least one affected row, and Insert also writes
 * the new identity back onto the caller's object.
 */
using System;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class EquipmentChargeRates : DataAccessObject
    {
        /// <summary>
        /// The table and column names feed both the SQL text and ToObject's reader lookups, so a
        /// renamed column has to change here to keep the two in step.
        /// </summary>
        static string _tableName = "EquipmentChargeRates";
        static string _ID = "ID";
        static string _ChargeName = "ChargeName";
        static string _ChargingRate = "ChargingRate";

        // SelectAll
        public static System.Collections.Generic.List<EquipmentChargeRate> SelectAll()
        {
            // Every row is read with no filter or order, so the list comes back in whatever order
            // the database returns; an empty table yields an empty list.
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentChargeRates.Add(ToObject(reader));
            }
            // The rows are all gathered before the connection is disposed, and LoadObjects then
            // returns them in a new list.
            return LoadObjects(EquipmentChargeRates);
        }

        // SelectById
        public static EquipmentChargeRate SelectById(int id)
        {
            // This freshly constructed object is what gets tested below when the query returns no
            // row.
            var EquipmentChargeRate = new EquipmentChargeRate();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows were to match, each overwrites the previous one and the last row
                // read is kept.
                while (reader.Read())
                    EquipmentChargeRate = ToObject(reader);
            }
            // An ID of zero or less counts as not found, so the caller gets null rather than an
            // empty object.
            if (EquipmentChargeRate.ID > 0) { return LoadObject(EquipmentChargeRate); }
            return null;
        }

        // SelectBy - 1 field with 1 default '=' operator
        public static System.Collections.Generic.List<EquipmentChargeRate> SelectBy(Constants.EquipmentChargeRateFields fieldName, Object value)
        {
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum member's name is written into the SQL as the column name, so each
                // EquipmentChargeRateFields member has to match a column exactly; only the value
                // travels as a parameter, e.g. a member named ChargeName with value "Fuel" gives
                // WHERE ChargeName = @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentChargeRates.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentChargeRates);
        }

        // SelectBy - 1 field with custom operator `operatorType`
        public static System.Collections.Generic.List<EquipmentChargeRate> SelectBy(Constants.EquipmentChargeRateFields fieldName, string operatorType, Object value)
        {
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator text goes through the inherited CheckOperator before it is placed
                // between the column name and @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentChargeRates.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentChargeRates);
        }

        // SelectBy - 1 filter field with default '=' operator with sort field
        public static System.Collections.Generic.List<EquipmentChargeRate> SelectBy(Constants.EquipmentChargeRateFields fieldName, Object value, Constants.EquipmentChargeRateFields sortField)
        {
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // sortField is also written in by name, and with no direction given SQL sorts
                // ascending.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentChargeRates.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentChargeRates);
        }

        // SelectBy - 1 filter field with custom operator `operatorType` with sort field
        public static System.Collections.Generic.List<EquipmentChargeRate> SelectBy(Constants.EquipmentChargeRateFields fieldName, string operatorType, Object value, Constants.EquipmentChargeRateFields sortField)
        {
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines the checked operator with the sort column, so both the filter and the
                // ordering come from caller input.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    EquipmentChargeRates.Add(ToObject(reader));
            }
            return LoadObjects(EquipmentChargeRates);
        }

        // Insert
        public static bool Insert(ref EquipmentChargeRate equipmentchargerate)
        {
            var result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The statement inserts the two data columns and then stores SCOPE_IDENTITY, the
                // identity generated in the same scope, into the @ID output parameter; ID itself
                // is left for the database to assign.
                string query = "INSERT INTO " + _tableName + " (" + _ChargeName + ", " + _ChargingRate + ") VALUES (@ChargeName, @ChargingRate) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ChargeName", equipmentchargerate.ChargeName);
                AddParameter(cmd, "ChargingRate", equipmentchargerate.ChargingRate);
                // The output parameter is declared as Int32 with no input value, and a handle to
                // it is kept so its value can be read after the command runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // The output value is only filled in after ExecuteNonQuery and is unboxed straight
                // to int, then written onto the caller's object so it carries its new key.
                equipmentchargerate.ID = (int)outputID.Value;
            }
            // True when at least one row was inserted.
            return (result > 0) ? true : false;
        }

        // Update
        public static bool Update(EquipmentChargeRate equipmentchargerate)
        {
            var result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both data columns are overwritten from the object, and the row is chosen by ID
                // alone.
                string query = "UPDATE " + _tableName + " SET " + _ChargeName + "=@ChargeName, " + _ChargingRate + "=@ChargingRate WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", equipmentchargerate.ID);
                AddParameter(cmd, "ChargeName", equipmentchargerate.ChargeName);
                AddParameter(cmd, "ChargingRate", equipmentchargerate.ChargingRate);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // An ID that matches no row gives zero affected rows and so returns false, with no
            // exception.
            return (result > 0) ? true : false;
        }

        // Delete
        public static bool Delete(EquipmentChargeRate equipmentchargerate)
        {
            var result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the ID of the passed object is used; its other properties play no part.
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", equipmentchargerate.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0) ? true : false;
        }

        // Helper methods
        private static EquipmentChargeRate ToObject(IDataReader reader)
        {
            var EquipmentChargeRate = new EquipmentChargeRate();
            // ID is parsed from its text form with no DBNull check, so each row must carry a value
            // that converts to Int32.
            EquipmentChargeRate.ID = Int32.Parse(reader[_ID].ToString());
            // Null columns are skipped, leaving whatever value the new object was constructed
            // with.
            if (reader[_ChargeName] != DBNull.Value) { EquipmentChargeRate.ChargeName = reader[_ChargeName].ToString(); }
            if (reader[_ChargingRate] != DBNull.Value) { EquipmentChargeRate.ChargingRate = Decimal.Parse(reader[_ChargingRate].ToString()); }
            return EquipmentChargeRate;
        }
        /// <summary>
        /// Returns its argument unchanged; every read result passes through it, both from
        /// SelectById and through LoadObjects.
        /// </summary>
        private static EquipmentChargeRate LoadObject(EquipmentChargeRate equipmentchargerate)
        {
            return equipmentchargerate;
        }
        /// <summary>
        /// Builds a new list holding the same objects in the same order; an empty input gives an
        /// empty list.
        /// </summary>
        private static System.Collections.Generic.List<EquipmentChargeRate> LoadObjects(System.Collections.Generic.List<EquipmentChargeRate> equipmentchargerates)
        {
            var EquipmentChargeRates = new System.Collections.Generic.List<EquipmentChargeRate>();
            foreach (EquipmentChargeRate EquipmentChargeRate in equipmentchargerates)
            {
                EquipmentChargeRates.Add(LoadObject(EquipmentChargeRate));
            }
            return EquipmentChargeRates;
        }

    }
}
