/*
 * Maps rows of the Vehicles table to Vehicle objects and back using static ADO.NET calls. Each
 * method opens its own connection from DataConnection inside a using block, builds SQL from the
 * column-name strings below, binds values through AddParameter and executes it. Read methods turn
 * each row into a Vehicle with ToObject and then pass the result through LoadObjects or LoadObject
 * before returning it. Write methods return whether at least one row was affected, and Insert
 * writes the new identity back into the caller's Vehicle. The only state shared between calls is
 * the set of static name strings.
 */
using System;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class Vehicles : DataAccessObject
    {
        /// <summary>
        /// Every statement in this class uses this table name, so changing it retargets all reads
        /// and writes.
        /// </summary>
        private static string _tableName = "Vehicles";

        // Fields
        private static string _ID = "ID";

        /// <summary>
        /// These column names appear in two places: as identifiers in the generated SQL and as keys
        /// for reader lookups in ToObject. Renaming one changes both uses. The @-parameter names in
        /// Insert and Update are separate string literals and must still match the placeholders in
        /// their SQL.
        /// </summary>
        private static string _VehicleID = "VehicleID";
        private static string _ParentID = "ParentID";
        private static string _VehicleType = "VehicleType";
        private static string _GLCode = "GLCode";
        private static string _VIN = "VIN";
        private static string _RegoNum = "RegoNum";
        private static string _RegoDue = "RegoDue";
        private static string _EngineNum = "EngineNum";
        private static string _StartOdometer = "StartOdometer";
        private static string _Hours = "Hours";
        private static string _Kilometres = "Kilometres";
        private static string _Litres = "Litres";
        private static string _TankLitres = "TankLitres";
        private static string _TankLevel = "TankLevel";
        private static string _FuelType = "FuelType";
        private static string _HourLtrTotal = "HourLtrTotal";
        private static string _KiloLtrTotal = "KiloLtrTotal";
        private static string _FuelRebateCategory = "FuelRebateCategory";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";
        private static string _EmpID = "EmpID";

        #region SELECTs

        /// <summary>
        /// Reads the whole table with no filter or ordering. An empty table gives an empty list,
        /// not null.
        /// </summary>
        public static System.Collections.Generic.List<Vehicle> SelectAll()
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            using (IDbConnection cnn = DataConnection.Connection())

            {
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                cnn.Open();
                // The rows are read one at a time, and each is converted as soon as it is read.
                // Only the connection is inside the using block.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    retVal.Add(ToObject(reader));
                }
            }
            // Every read path finishes through LoadObjects or LoadObject, so any post-processing
            // placed in LoadObject applies to all selects.
            return LoadObjects(retVal);
        }

        /// <summary>
        /// Returns a single Vehicle looked up by its ID column, or null. A caller must check for
        /// null before using the result.
        /// </summary>
        public static Vehicle SelectById(int id)
        {
            Vehicle retVal = new Vehicle();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                AddParameter(cmd, "ID", id);
                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If the query somehow returned several rows, each read would overwrite retVal, so
                // the last row would win.
                while (reader.Read())
                {
                    retVal = ToObject(reader);
                }
            }
            // The result is null unless the loaded object's ID is positive. If no row matched,
            // retVal is still the object made by new Vehicle(), so the result then depends on the
            // ID that constructor leaves. For example, a row with ID 7 returns that vehicle, while
            // an ID of 0 returns null.
            if (retVal.ID > 0)
                return LoadObject(retVal);
            else
                return null;
        }

        /// <summary>
        /// Filters by equality on one column. The column name comes from the enum member's
        /// ToString(), so each VehicleFields name must match a real column name in the table.
        /// </summary>
        public static System.Collections.Generic.List<Vehicle> SelectBy(Constants.VehicleFields fieldName, object value)
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                // The compared value is always sent as a parameter rather than spliced into the
                // SQL text. Only the column name and operator become part of the SQL string.
                AddParameter(cmd, "@value", value);

                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    retVal.Add(ToObject(reader));
                }
            }

            return LoadObjects(retVal);
        }
        public static System.Collections.Generic.List<Vehicle> SelectBy(Constants.VehicleFields fieldName, string operatorType, object value)
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The SQL has the form WHERE <column> <operator> @value. For example, Kilometres
                // with ">" and 5000 produces WHERE Kilometres > @value, with @value bound to 5000.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                AddParameter(cmd, "@value", value);

                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    retVal.Add(ToObject(reader));
                }
            }

            return LoadObjects(retVal);
        }
        /// <summary>
        /// Equality filter as above, with the rows sorted by a second enum-named column. No
        /// direction is given, so the database's default ascending order applies.
        /// </summary>
        public static System.Collections.Generic.List<Vehicle> SelectBy(Constants.VehicleFields fieldName, object value, Constants.VehicleFields sortField)
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value" + " ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                AddParameter(cmd, "@value", value);

                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    retVal.Add(ToObject(reader));
                }
            }

            return LoadObjects(retVal);
        }
        /// <summary>
        /// Combines a caller-chosen operator via CheckOperator with an ORDER BY column. This is the
        /// most general of the SelectBy overloads.
        /// </summary>
        public static System.Collections.Generic.List<Vehicle> SelectBy(Constants.VehicleFields fieldName, string operatorType, object value, Constants.VehicleFields sortField)
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" + " ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                AddParameter(cmd, "@value", value);

                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    retVal.Add(ToObject(reader));
                }
            }

            return LoadObjects(retVal);
        }
        #endregion SELECTs

        #region INSERT

        /// <summary>
        /// Adds one row built from every Vehicle property except ID. On return, vehicle.ID holds
        /// the identity the database generated for that row.
        /// </summary>
        public static bool Insert(ref Vehicle vehicle)
        {
            int affectedRows = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The INSERT and a SET @ID = SCOPE_IDENTITY() are sent as one batch. This way the
                // identity is read in the same scope and on the same connection as the insert. The
                // column list and the VALUES placeholders must stay in the same order.
                string sql = @"INSERT INTO " + _tableName + @" (" +
                    _VehicleID + ", " +
                    _ParentID + ", " +
                    _EmpID + ", " +
                    _VehicleType + ", " +
                    _GLCode + ", " +
                    _VIN + ", " +
                    _RegoNum + ", " +
                    _RegoDue + ", " +
                    _EngineNum + ", " +
                    _StartOdometer + ", " +
                    _Hours + ", " +
                    _Kilometres + ", " +
                    _Litres + ", " +
                    _TankLitres + ", " +
                    _TankLevel + ", " +
                    _FuelType + ", " +
                    _HourLtrTotal + ", " +
                    _KiloLtrTotal + ", " +
                    _FuelRebateCategory + ", " +
                    _UpdateUser + ", " +
                    _Updated + ") VALUES (@VehicleID, @ParentID, @EmpID, @VehicleType, @GLCode, @VIN, @RegoNum, @RegoDue, @EngineNum, @StartOdometer, @Hours, @Kilometres, @Litres, @TankLitres, @TankLevel, @FuelType, @HourLtrTotal, @KiloLtrTotal, @FuelRebateCategory, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cnn, sql);

                AddParameter(cmd, "VehicleID", vehicle.VehicleID);
                AddParameter(cmd, "ParentID", vehicle.ParentID);
                AddParameter(cmd, "EmpID", vehicle.EmpID);
                AddParameter(cmd, "VehicleType", vehicle.VehicleType);
                AddParameter(cmd, "GLCode", vehicle.GLCode);
                AddParameter(cmd, "VIN", vehicle.VIN);
                AddParameter(cmd, "RegoNum", vehicle.RegoNum);
                AddParameter(cmd, "RegoDue", vehicle.RegoDue);
                AddParameter(cmd, "EngineNum", vehicle.EngineNum);
                AddParameter(cmd, "StartOdometer", vehicle.StartOdometer);
                AddParameter(cmd, "Hours", vehicle.Hours);
                AddParameter(cmd, "Kilometres", vehicle.Kilometres);
                AddParameter(cmd, "Litres", vehicle.Litres);
                AddParameter(cmd, "TankLitres", vehicle.TankLitres);
                AddParameter(cmd, "TankLevel", vehicle.TankLevel);
                AddParameter(cmd, "FuelType", vehicle.FuelType);
                AddParameter(cmd, "HourLtrTotal", vehicle.HourLtrTotal);
                AddParameter(cmd, "KiloLtrTotal", vehicle.KiloLtrTotal);
                AddParameter(cmd, "FuelRebateCategory", vehicle.FuelRebateCategory);
                AddParameter(cmd, "UpdateUser", vehicle.UpdateUser);
                AddParameter(cmd, "Updated", vehicle.Updated);
                // The output parameter starts with no value and is typed Int32 so the identity can
                // be read back as an int after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter is found under the same name that was passed to AddParameter. A
                // reference is taken before execution so its Value can be read afterwards.
                IDataParameter param = (IDataParameter)cmd.Parameters["ID"];

                cnn.Open();

                // affectedRows receives the count that ExecuteNonQuery returns, and the method's
                // true/false result is based on it.
                affectedRows = cmd.ExecuteNonQuery();
                // The identity is written into the caller's object only after the batch has run.
                // If the value were DBNull, this cast would throw instead of returning false.
                vehicle.ID = (int)param.Value;
            }
            // Returns true when the INSERT reported at least one affected row.
            return affectedRows > 0;
        }

        #endregion INSERT

        #region UPDATE

        /// <summary>
        /// Overwrites every column of the row whose ID matches vehicle.ID with the object's current
        /// values. Fields left unset on the object are written as they are, rather than preserving
        /// what the row held before.
        /// </summary>
        public static bool Update(Vehicle vehicle)
        {
            int affectedRows = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                // The WHERE clause keys only on ID, so at most the row with that identity is
                // changed. A Vehicle that was never inserted, or whose ID is unknown, updates
                // nothing.
                string sql = @"UPDATE " + _tableName + " SET " +
                    _VehicleID + "=@VehicleID, " +
                    _ParentID + "=@ParentID, " +
                    _EmpID + "=@EmpID, " +
                    _VehicleType + "=@VehicleType, " +
                    _GLCode + "=@GLCode, " +
                    _VIN + "=@VIN, " +
                    _RegoNum + "=@RegoNum, " +
                    _RegoDue + "=@RegoDue, " +
                    _EngineNum + "=@EngineNum, " +
                    _StartOdometer + "=@StartOdometer, " +
                    _Hours + "=@Hours, " +
                    _Kilometres + "=@Kilometres, " +
                    _Litres + "=@Litres, " +
                    _TankLitres + "=@TankLitres, " +
                    _TankLevel + "=@TankLevel, " +
                    _FuelType + "=@FuelType, " +
                    _HourLtrTotal + "=@HourLtrTotal, " +
                    _KiloLtrTotal + "=@KiloLtrTotal, " +
                    _FuelRebateCategory + "=@FuelRebateCategory, " +
                    _UpdateUser + "=@UpdateUser, " +
                    _Updated + "=@Updated WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                // ID is bound first, but binding order does not matter here because the SQL refers
                // to every value by its placeholder name.
                AddParameter(cmd, "ID", vehicle.ID);
                AddParameter(cmd, "VehicleID", vehicle.VehicleID);
                AddParameter(cmd, "ParentID", vehicle.ParentID);
                AddParameter(cmd, "EmpID", vehicle.EmpID);
                AddParameter(cmd, "VehicleType", vehicle.VehicleType);
                AddParameter(cmd, "GLCode", vehicle.GLCode);
                AddParameter(cmd, "VIN", vehicle.VIN);
                AddParameter(cmd, "RegoNum", vehicle.RegoNum);
                AddParameter(cmd, "RegoDue", vehicle.RegoDue);
                AddParameter(cmd, "EngineNum", vehicle.EngineNum);
                AddParameter(cmd, "StartOdometer", vehicle.StartOdometer);
                AddParameter(cmd, "Hours", vehicle.Hours);
                AddParameter(cmd, "Kilometres", vehicle.Kilometres);
                AddParameter(cmd, "Litres", vehicle.Litres);
                AddParameter(cmd, "TankLitres", vehicle.TankLitres);
                AddParameter(cmd, "TankLevel", vehicle.TankLevel);
                AddParameter(cmd, "FuelType", vehicle.FuelType);
                AddParameter(cmd, "HourLtrTotal", vehicle.HourLtrTotal);
                AddParameter(cmd, "KiloLtrTotal", vehicle.KiloLtrTotal);
                AddParameter(cmd, "FuelRebateCategory", vehicle.FuelRebateCategory);
                AddParameter(cmd, "UpdateUser", vehicle.UpdateUser);
                AddParameter(cmd, "Updated", vehicle.Updated);
                cnn.Open();
                affectedRows = cmd.ExecuteNonQuery();
            }
            // Returns false when no row has the given ID, which lets callers detect a stale or
            // missing record.
            return affectedRows > 0;
        }

        #endregion UPDATE

        #region DELETE

        /// <summary>
        /// Removes the row by identity. Only vehicle.ID is read; every other property of the object
        /// is ignored.
        /// </summary>
        public static bool Delete(Vehicle vehicle)
        {
            int affectedRows = 0;
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cnn, sql);
                AddParameter(cmd, "ID", vehicle.ID);
                cnn.Open();
                affectedRows = cmd.ExecuteNonQuery();
            }
            // Returns true only if a row with that ID existed and was deleted.
            return affectedRows > 0;
        }

        #endregion DELETE

        #region TO_OBJECT

        /// <summary>
        /// Builds one Vehicle from the reader's current row, so it must be called only after Read()
        /// has returned true. Each value is converted by formatting it with ToString() and parsing
        /// it back, so the round trip follows the current culture's number and date formats. For
        /// example, a decimal 12.5 becomes "12.5" and parses back to 12.5.
        /// </summary>
        private static Vehicle ToObject(IDataReader reader)
        {
            Vehicle vehicle = new Vehicle();

            // ID is read without a DBNull check, so every row passed in must have a non-null ID.
            // Otherwise the parse throws.
            vehicle.ID = int.Parse(reader[_ID].ToString());

            // Each nullable column is copied only when it is not DBNull. A null column leaves that
            // property at whatever value the Vehicle constructor gave it.
            if (reader[_VehicleID] != DBNull.Value)
                vehicle.VehicleID = reader[_VehicleID].ToString();
            if (reader[_ParentID] != DBNull.Value)
                vehicle.ParentID = int.Parse(reader[_ParentID].ToString());
            if (reader[_EmpID] != DBNull.Value)
                vehicle.EmpID = int.Parse(reader[_EmpID].ToString());
            if (reader[_VehicleType] != DBNull.Value)
                vehicle.VehicleType = int.Parse(reader[_VehicleType].ToString());
            if (reader[_GLCode] != DBNull.Value)
                vehicle.GLCode = int.Parse(reader[_GLCode].ToString());
            if (reader[_VIN] != DBNull.Value)
                vehicle.VIN = reader[_VIN].ToString();
            if (reader[_RegoNum] != DBNull.Value)
                vehicle.RegoNum = reader[_RegoNum].ToString();
            // Date columns go through DateTime.Parse of their string form, so the current culture
            // must be able to read back the format that ToString() produced.
            if (reader[_RegoDue] != DBNull.Value)
                vehicle.RegoDue = DateTime.Parse(reader[_RegoDue].ToString());
            if (reader[_EngineNum] != DBNull.Value)
                vehicle.EngineNum = reader[_EngineNum].ToString();
            // StartOdometer and the other measurement columns are parsed as decimal regardless of
            // the column's SQL numeric type.
            if (reader[_StartOdometer] != DBNull.Value)
                vehicle.StartOdometer = decimal.Parse(reader[_StartOdometer].ToString());
            if (reader[_Hours] != DBNull.Value)
                vehicle.Hours = decimal.Parse(reader[_Hours].ToString());
            if (reader[_Kilometres] != DBNull.Value)
                vehicle.Kilometres = decimal.Parse(reader[_Kilometres].ToString());
            if (reader[_Litres] != DBNull.Value)
                vehicle.Litres = decimal.Parse(reader[_Litres].ToString());
            if (reader[_TankLitres] != DBNull.Value)
                vehicle.TankLitres = decimal.Parse(reader[_TankLitres].ToString());
            if (reader[_TankLevel] != DBNull.Value)
                vehicle.TankLevel = decimal.Parse(reader[_TankLevel].ToString());
            if (reader[_FuelType] != DBNull.Value)
                vehicle.FuelType = reader[_FuelType].ToString();
            if (reader[_HourLtrTotal] != DBNull.Value)
                vehicle.HourLtrTotal = decimal.Parse(reader[_HourLtrTotal].ToString());
            if (reader[_KiloLtrTotal] != DBNull.Value)
                vehicle.KiloLtrTotal = decimal.Parse(reader[_KiloLtrTotal].ToString());
            if (reader[_FuelRebateCategory] != DBNull.Value)
                vehicle.FuelRebateCategory = reader[_FuelRebateCategory].ToString();
            if (reader[_UpdateUser] != DBNull.Value)
                vehicle.UpdateUser = reader[_UpdateUser].ToString();
            if (reader[_Updated] != DBNull.Value)
                vehicle.Updated = DateTime.Parse(reader[_Updated].ToString());

            return vehicle;
        }

        /// <summary>
        /// Currently returns its argument unchanged. It is the single point every selected Vehicle
        /// passes through before reaching a caller.
        /// </summary>
        private static Vehicle LoadObject(Vehicle vehicle)
        {
            return vehicle;
        }

        /// <summary>
        /// Builds a new list by passing each item through LoadObject, keeping the order the query
        /// returned. An empty input gives an empty list.
        /// </summary>
        private static System.Collections.Generic.List<Vehicle> LoadObjects(System.Collections.Generic.List<Vehicle> vehicles)
        {
            System.Collections.Generic.List<Vehicle> retVal = new System.Collections.Generic.List<Vehicle>();
            foreach (var item in vehicles)
                retVal.Add(LoadObject(item));
            return retVal;
        }

        #endregion TO_OBJECT
    }
}
