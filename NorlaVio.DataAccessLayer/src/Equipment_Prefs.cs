/*
 * Reads and writes rows of the Equipment_Prefs table as Equipment_Pref entities through static
 * select, insert, update and delete methods. Each method gets a fresh connection from
 * DataConnection inside a using block, builds its SQL text from the column-name fields below,
 * binds values through AddParameter, opens the connection just before running the command, and
 * closes it when the block exits. Read methods turn each row into an entity with ToObject and then
 * pass the results through LoadObjects, which uses LoadObject for each item. Writes report success
 * as "at least one row affected". The only state the class holds is read-only strings, so calls
 * can come in any order.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using System.Data;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the Equipment_Prefs table. Every member is static, so callers use the class
    /// directly and never create an instance.
    /// </summary>
    public class Equipment_Prefs : DataAccessObject
    {
        /// <summary>
        /// Table name that every statement in this class is built from, so renaming the table only
        /// needs this one value changed.
        /// </summary>
        private static readonly string _tableName = "Equipment_Prefs";

        /// <summary>
        /// Column names, one per Equipment_Pref property, used both to build the SQL text and to
        /// index the reader in ToObject. A value here that does not match the real column makes the
        /// SQL fail and makes the reader lookup throw.
        /// </summary>
        private static readonly string _ID = "ID";
        private static readonly string _TradingAs = "TradingAs";
        private static readonly string _LastPlantID = "LastPlantID";
        private static readonly string _PlantPrefix = "PlantPrefix";
        private static readonly string _LastEquipContactDate = "LastEquipContactDate";
        private static readonly string _DaysNoContact = "DaysNoContact";
        private static readonly string _DaysNoPreStart = "DaysNoPreStart";
        private static readonly string _NewItemDays = "NewItemDays";
        private static readonly string _AutomaticUpdates = "AutomaticUpdates";
        private static readonly string _RoundHours = "RoundHours";
        private static readonly string _LocationSpecific = "LocationSpecific";
        private static readonly string _SingleCustomer = "SingleCustomer";
        private static readonly string _EnforceCertification = "EnforceCertification";
        private static readonly string _EnforceServices = "EnforceServices";
        private static readonly string _UseNotificationService = "UseNotificationService";
        private static readonly string _CTFromEq = "CTFromEq";
        private static readonly string _AssignUserClient = "AssignUserClient";
        private static readonly string _UseMetrics = "UseMetrics";
        private static readonly string _ServiceBase = "ServiceBase";
        private static readonly string _CRUDForm = "CRUDForm";
        private static readonly string _DefaultServiceInterval = "DefaultServiceInterval";
        private static readonly string _DefaultTab = "DefaultTab";
        private static readonly string _UpdateUser = "UpdateUser";
        private static readonly string _Updated = "Updated";

        /// <summary>
        /// Whitelist of comparison tokens that SafeOperator lets into the WHERE clause. Every entry
        /// is upper case with single spaces, because SafeOperator compares against the trimmed,
        /// upper-cased input.
        /// </summary>
        private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };

        #region Methods

        /// <summary>
        /// Returns a list of all Equipment_Prefs defined in the repository
        /// </summary>
        public static List<Equipment_Pref> SelectAll()
        {
            // Filled row by row while the reader is open, then copied by LoadObjects after the
            // connection has closed.
            var equipment_prefs = new List<Equipment_Pref>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Has no WHERE clause, so every row in the table is returned. An empty table gives
                // an empty list, not null.
                string commandStr = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, commandStr);

                connection.Open();

                // The rows have to be read inside the using block, because the reader needs the
                // connection to stay open.
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                    equipment_prefs.Add(ToObject(reader));
            }

            return LoadObjects(equipment_prefs);
        }

        /// <summary>
        /// Returns the Equipment_Pref with the given Identifier
        /// </summary>
        public static Equipment_Pref SelectById(int id)
        {
            // Starts as an empty entity so that the ID check after the loop can tell whether any
            // row matched.
            var equipment_pref = new Equipment_Pref();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandStr = string.Format(
                    "SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID
                );

                IDbCommand command = DataConnection.Command(connection, commandStr);
                // The id goes in as a bound parameter rather than being written into the SQL text.
                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                // If more than one row had the same ID, each one would overwrite the last and only
                // the last row read would be kept.
                while (reader.Read())
                    equipment_pref = ToObject(reader);
            }

            // When no row matches, the object keeps its constructed ID. An ID of 0 or below makes
            // the method return null, so callers must check for null and not expect an exception.
            if (equipment_pref.ID > 0)
                return LoadObject(equipment_pref);
            else
                return null;
        }

        /// <summary>
        /// Returns all Equipment_Pref for a given field and value
        /// </summary>        
        public static List<Equipment_Pref> SelectBy(Equipment_PrefFields fieldName, object value)
        {
            // One-field equality filter. The column name comes from the enum member name, and the
            // value is bound as a parameter.
            var equipment_prefs = new List<Equipment_Pref>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Concatenating the enum gives its member name, for example a member named
                // TradingAs produces "WHERE TradingAs = @value". Each member name therefore has to
                // match a real column.
                string commandStr = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand command = DataConnection.Command(connection, commandStr);
                // The value is bound here as "@value", while the methods that bind by ID pass a
                // bare name. Both forms are handed to AddParameter exactly as written.
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                    equipment_prefs.Add(ToObject(reader));
            }

            return LoadObjects(equipment_prefs);
        }

        /// <summary>
        /// Returns all Equipment_Pref for a given field, operator and value
        /// </summary>        
        public static List<Equipment_Pref> SelectBy(Equipment_PrefFields fieldName, string operatorType, object value)
        {
            // Like the equality overload, but the caller chooses the comparison operator. The
            // value is still bound as a parameter.
            var equipment_prefs = new List<Equipment_Pref>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator is the one piece of caller text that goes into the SQL, and it
                // passes through SafeOperator first. An unknown token becomes "=" without any
                // error, so a typo silently becomes an equality test.
                string commandStr = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + SafeOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, commandStr);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                    equipment_prefs.Add(ToObject(reader));
            }

            return LoadObjects(equipment_prefs);
        }

        /// <summary>
        /// Returns all Equipment_Pref for a given field and value sorted by another field
        /// </summary>        
        public static List<Equipment_Pref> SelectBy(Equipment_PrefFields fieldName, object value, Equipment_PrefFields sortField)
        {
            // Equality filter with the results sorted by a second column. The sort column comes
            // from the enum member name in the same way as the filter column.
            var equipment_prefs = new List<Equipment_Pref>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No ASC or DESC is given, so the database default of ascending order is used.
                string commandStr = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand command = DataConnection.Command(connection, commandStr);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                    equipment_prefs.Add(ToObject(reader));
            }

            return LoadObjects(equipment_prefs);
        }

        /// <summary>
        /// Returns all Equipment_Pref for a given field, operator and value sorted by another field
        /// </summary>  
        public static List<Equipment_Pref> SelectBy(Equipment_PrefFields fieldName, string operatorType, object value, Equipment_PrefFields sortField)
        {
            // The most general overload: the caller picks the filter column, the operator, the
            // value and the sort column. Only the value is bound as a parameter; the column names
            // come from enum member names and the operator is limited by SafeOperator.
            var equipment_prefs = new List<Equipment_Pref>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // With a LIKE operator the wildcard characters must already be in the value. For
                // example, passing "NOT LIKE" and "A%" selects rows where the column does not
                // start with A.
                string commandStr = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + SafeOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand command = DataConnection.Command(connection, commandStr);
                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                    equipment_prefs.Add(ToObject(reader));
            }

            return LoadObjects(equipment_prefs);
        }

        /// <summary>
        /// Inserts the given Equipment_Pref into the repository
        /// </summary>
        public static bool Insert(ref Equipment_Pref equipment_pref)
        {
            // Number of rows affected, which stays 0 if the statement changes nothing.
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order and have the
                // same count. ID is left out because the database generates it. SCOPE_IDENTITY()
                // reads the identity value created by this INSERT in the same scope, and that
                // value is returned through the @ID output parameter.
                string commandStr = "INSERT INTO " + _tableName + " (" +
                _TradingAs + ", " + _LastPlantID + ", " + _PlantPrefix + ", " + _LastEquipContactDate + ", " + _DaysNoContact + ", " + _DaysNoPreStart + ", " + _NewItemDays + ", " + _AutomaticUpdates + ", " + _RoundHours + ", " + _LocationSpecific + ", " + _SingleCustomer + ", " + _EnforceCertification + ", " + _EnforceServices + ", " + _UseNotificationService + ", " + _CTFromEq + ", " + _AssignUserClient + ", " + _UseMetrics + ", " + _ServiceBase + ", " + _CRUDForm + ", " + _DefaultServiceInterval + ", " + _DefaultTab + ", " + _UpdateUser + ", " + _Updated +
                ") VALUES (@TradingAs, @LastPlantID, @PlantPrefix, @LastEquipContactDate, @DaysNoContact, @DaysNoPreStart, @NewItemDays, @AutomaticUpdates, @RoundHours, @LocationSpecific, @SingleCustomer, @EnforceCertification, @EnforceServices, @UseNotificationService, @CTFromEq, @AssignUserClient, @UseMetrics, @ServiceBase, @CRUDForm, @DefaultServiceInterval, @DefaultTab, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, commandStr);
                // Each parameter name matches a placeholder in the VALUES list. Adding a column
                // means updating the column list, the VALUES list and this block together.
                AddParameter(command, "TradingAs", equipment_pref.TradingAs);
                AddParameter(command, "LastPlantID", equipment_pref.LastPlantID);
                AddParameter(command, "PlantPrefix", equipment_pref.PlantPrefix);
                AddParameter(command, "LastEquipContactDate", equipment_pref.LastEquipContactDate);
                AddParameter(command, "DaysNoContact", equipment_pref.DaysNoContact);
                AddParameter(command, "DaysNoPreStart", equipment_pref.DaysNoPreStart);
                AddParameter(command, "NewItemDays", equipment_pref.NewItemDays);
                AddParameter(command, "AutomaticUpdates", equipment_pref.AutomaticUpdates);
                AddParameter(command, "RoundHours", equipment_pref.RoundHours);
                AddParameter(command, "LocationSpecific", equipment_pref.LocationSpecific);
                AddParameter(command, "SingleCustomer", equipment_pref.SingleCustomer);
                AddParameter(command, "EnforceCertification", equipment_pref.EnforceCertification);
                AddParameter(command, "EnforceServices", equipment_pref.EnforceServices);
                AddParameter(command, "UseNotificationService", equipment_pref.UseNotificationService);
                AddParameter(command, "CTFromEq", equipment_pref.CTFromEq);
                AddParameter(command, "AssignUserClient", equipment_pref.AssignUserClient);
                AddParameter(command, "UseMetrics", equipment_pref.UseMetrics);
                AddParameter(command, "ServiceBase", equipment_pref.ServiceBase);
                AddParameter(command, "CRUDForm", equipment_pref.CRUDForm);
                AddParameter(command, "DefaultServiceInterval", equipment_pref.DefaultServiceInterval);
                AddParameter(command, "DefaultTab", equipment_pref.DefaultTab);
                AddParameter(command, "UpdateUser", equipment_pref.UpdateUser);
                AddParameter(command, "Updated", equipment_pref.Updated);
                // Output parameter with no input value. The database fills it through the SET
                // statement, and its type is Int32 to match the int cast below.
                AddParameter(
                    command, 
                    "ID", 
                    null, 
                    DbType.Int32, 
                    ParameterDirection.Output
                );

                // The parameter is looked up by its bare name "ID" before the command runs, so its
                // Value can be read after execution without searching again.
                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];

                connection.Open();

                // ExecuteNonQuery counts the rows inserted by the INSERT, and the result decides
                // the return value.
                i = command.ExecuteNonQuery();

                // The new identity is written back into the entity the caller passed in, so after
                // a successful call equipment_pref.ID holds the database key.
                equipment_pref.ID = (int)idParameter.Value;
            }

            // True when the INSERT reported at least one row.
            return i > 0;
        }

        /// <summary>
        /// Updates an existing Equipment_Pref on the repository
        /// </summary>
        public static bool Update(Equipment_Pref equipment_pref)
        {
            // Number of rows whose ID matched. It stays 0 if the entity's ID is not in the table.
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Writes every column except ID from the entity. The caller must therefore pass a
                // fully loaded Equipment_Pref, because any property left at its default is stored
                // as that default.
                string commandStr = "UPDATE " + _tableName + " SET " +
                    _TradingAs + "=@TradingAs, " + _LastPlantID + "=@LastPlantID, " + _PlantPrefix + "=@PlantPrefix, " + _LastEquipContactDate + "=@LastEquipContactDate, " + _DaysNoContact + "=@DaysNoContact, " + _DaysNoPreStart + "=@DaysNoPreStart, " + _NewItemDays + "=@NewItemDays, " + _AutomaticUpdates + "=@AutomaticUpdates, " + _RoundHours + "=@RoundHours, " + _LocationSpecific + "=@LocationSpecific, " + _SingleCustomer + "=@SingleCustomer, " + _EnforceCertification + "=@EnforceCertification, " + _EnforceServices + "=@EnforceServices, " + _UseNotificationService + "=@UseNotificationService, " + _CTFromEq + "=@CTFromEq, " + _AssignUserClient + "=@AssignUserClient, " + _UseMetrics + "=@UseMetrics, " + _ServiceBase + "=@ServiceBase, " + _CRUDForm + "=@CRUDForm, " + _DefaultServiceInterval + "=@DefaultServiceInterval, " + _DefaultTab + "=@DefaultTab, " + _UpdateUser + "=@UpdateUser, " + _Updated + "=@Updated WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, commandStr);
                // ID is used only in the WHERE clause and is never changed. Every other parameter
                // below matches one SET placeholder.
                AddParameter(command, "ID", equipment_pref.ID);
                AddParameter(command, "TradingAs", equipment_pref.TradingAs);
                AddParameter(command, "LastPlantID", equipment_pref.LastPlantID);
                AddParameter(command, "PlantPrefix", equipment_pref.PlantPrefix);
                AddParameter(command, "LastEquipContactDate", equipment_pref.LastEquipContactDate);
                AddParameter(command, "DaysNoContact", equipment_pref.DaysNoContact);
                AddParameter(command, "DaysNoPreStart", equipment_pref.DaysNoPreStart);
                AddParameter(command, "NewItemDays", equipment_pref.NewItemDays);
                AddParameter(command, "AutomaticUpdates", equipment_pref.AutomaticUpdates);
                AddParameter(command, "RoundHours", equipment_pref.RoundHours);
                AddParameter(command, "LocationSpecific", equipment_pref.LocationSpecific);
                AddParameter(command, "SingleCustomer", equipment_pref.SingleCustomer);
                AddParameter(command, "EnforceCertification", equipment_pref.EnforceCertification);
                AddParameter(command, "EnforceServices", equipment_pref.EnforceServices);
                AddParameter(command, "UseNotificationService", equipment_pref.UseNotificationService);
                AddParameter(command, "CTFromEq", equipment_pref.CTFromEq);
                AddParameter(command, "AssignUserClient", equipment_pref.AssignUserClient);
                AddParameter(command, "UseMetrics", equipment_pref.UseMetrics);
                AddParameter(command, "ServiceBase", equipment_pref.ServiceBase);
                AddParameter(command, "CRUDForm", equipment_pref.CRUDForm);
                AddParameter(command, "DefaultServiceInterval", equipment_pref.DefaultServiceInterval);
                AddParameter(command, "DefaultTab", equipment_pref.DefaultTab);
                AddParameter(command, "UpdateUser", equipment_pref.UpdateUser);
                AddParameter(command, "Updated", equipment_pref.Updated);

                connection.Open();

                i = command.ExecuteNonQuery();
            }

            // False means no row had this ID, for example an entity that was never inserted or
            // that has already been deleted. It does not signal any other kind of failure.
            return i > 0;
        }

        /// <summary>
        /// Deletes an existing Equipment_Pref from the repository
        /// </summary>
        public static bool Delete(Equipment_Pref equipment_pref)
        {
            // Number of rows deleted, which is 0 when the ID is not present.
            int i = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandStr = string.Format(
                    "DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID
                );

                IDbCommand command = DataConnection.Command(connection, commandStr);
                // Only the entity's ID is used. All its other properties are ignored, so an entity
                // with only ID set is enough.
                AddParameter(command, "ID", equipment_pref.ID);

                connection.Open();

                i = command.ExecuteNonQuery();
            }

            // Returns false when no row had that ID, so deleting the same entity a second time
            // returns false.
            return i > 0;
        }

        /// <summary>
        /// Returns the given comparison operator if it is a known one, otherwise "="
        /// </summary>
        private static string SafeOperator(string operatorType)
        {
            // A null operator falls back to equality instead of throwing.
            if (operatorType == null)
                return "=";

            // Trimming and upper-casing let " like " and "Like" match the "LIKE" entry. Inner
            // spacing is not changed, so "NOT  LIKE" with two spaces does not match.
            string normalized = operatorType.Trim().ToUpperInvariant();

            // The normalised token is returned, not the caller's original text. For example " <= "
            // returns "<=", and "BETWEEN" is not in the list, so it returns "=".
            return _allowedOperators.Contains(normalized) ? normalized : "=";
        }

        /// <summary>
        /// Assigns the given values to an Equipment_Pref
        /// </summary>
        private static Equipment_Pref ToObject(IDataReader reader)
        {
            // Builds one entity from the reader's current row. The caller must already have called
            // Read and got true.
            var equipment_pref = new Equipment_Pref();

            // ID is read without a DBNull check, so every row must have a non-null ID. The value
            // is converted to text and then parsed as an int.
            equipment_pref.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is checked for DBNull first. A null column leaves the property
            // at the value the new Equipment_Pref started with.
            if (reader[_TradingAs] != System.DBNull.Value)
                equipment_pref.TradingAs = reader[_TradingAs].ToString();
            if (reader[_LastPlantID] != System.DBNull.Value)
                equipment_pref.LastPlantID = reader[_LastPlantID].ToString();
            if (reader[_PlantPrefix] != System.DBNull.Value)
                equipment_pref.PlantPrefix = reader[_PlantPrefix].ToString();
            // Dates are turned into text and then parsed back with DateTime.Parse under the
            // current culture, so the text form and the parsing rules depend on the same culture
            // settings.
            if (reader[_LastEquipContactDate] != System.DBNull.Value)
                equipment_pref.LastEquipContactDate = DateTime.Parse(reader[_LastEquipContactDate].ToString());
            if (reader[_DaysNoContact] != System.DBNull.Value)
                equipment_pref.DaysNoContact = int.Parse(reader[_DaysNoContact].ToString());
            if (reader[_DaysNoPreStart] != System.DBNull.Value)
                equipment_pref.DaysNoPreStart = int.Parse(reader[_DaysNoPreStart].ToString());
            if (reader[_NewItemDays] != System.DBNull.Value)
                equipment_pref.NewItemDays = int.Parse(reader[_NewItemDays].ToString());
            // bool.Parse accepts "True" or "False" in any case, which is what a boolean column
            // value gives from ToString. A text value of "1" or "0" would throw FormatException.
            if (reader[_AutomaticUpdates] != System.DBNull.Value)
                equipment_pref.AutomaticUpdates = bool.Parse(reader[_AutomaticUpdates].ToString());
            if (reader[_RoundHours] != System.DBNull.Value)
                equipment_pref.RoundHours = bool.Parse(reader[_RoundHours].ToString());
            if (reader[_LocationSpecific] != System.DBNull.Value)
                equipment_pref.LocationSpecific = bool.Parse(reader[_LocationSpecific].ToString());
            if (reader[_SingleCustomer] != System.DBNull.Value)
                equipment_pref.SingleCustomer = bool.Parse(reader[_SingleCustomer].ToString());
            if (reader[_EnforceCertification] != System.DBNull.Value)
                equipment_pref.EnforceCertification = bool.Parse(reader[_EnforceCertification].ToString());
            if (reader[_EnforceServices] != System.DBNull.Value)
                equipment_pref.EnforceServices = bool.Parse(reader[_EnforceServices].ToString());
            if (reader[_UseNotificationService] != System.DBNull.Value)
                equipment_pref.UseNotificationService = bool.Parse(reader[_UseNotificationService].ToString());
            if (reader[_CTFromEq] != System.DBNull.Value)
                equipment_pref.CTFromEq = bool.Parse(reader[_CTFromEq].ToString());
            if (reader[_AssignUserClient] != System.DBNull.Value)
                equipment_pref.AssignUserClient = bool.Parse(reader[_AssignUserClient].ToString());
            if (reader[_UseMetrics] != System.DBNull.Value)
                equipment_pref.UseMetrics = bool.Parse(reader[_UseMetrics].ToString());
            // Integer columns also go through ToString and int.Parse. A value too large for an
            // int, or one with a fractional part, would throw instead of being cut down to fit.
            if (reader[_ServiceBase] != System.DBNull.Value)
                equipment_pref.ServiceBase = int.Parse(reader[_ServiceBase].ToString());
            if (reader[_CRUDForm] != System.DBNull.Value)
                equipment_pref.CRUDForm = int.Parse(reader[_CRUDForm].ToString());
            if (reader[_DefaultServiceInterval] != System.DBNull.Value)
                equipment_pref.DefaultServiceInterval = int.Parse(reader[_DefaultServiceInterval].ToString());
            if (reader[_DefaultTab] != System.DBNull.Value)
                equipment_pref.DefaultTab = reader[_DefaultTab].ToString();
            if (reader[_UpdateUser] != System.DBNull.Value)
                equipment_pref.UpdateUser = reader[_UpdateUser].ToString();
            // Updated is parsed under the same culture rules as LastEquipContactDate.
            if (reader[_Updated] != System.DBNull.Value)
                equipment_pref.Updated = DateTime.Parse(reader[_Updated].ToString());

            return equipment_pref;
        }

        /// <summary>
        /// Returns the given Equipment_Pref
        /// </summary>
        private static Equipment_Pref LoadObject(Equipment_Pref equipment_pref)
        {
            // Every loaded entity passes through this single step before it reaches a caller. At
            // present it returns the same instance unchanged.
            return equipment_pref;
        }

        /// <summary>
        /// Returns a List of the given Equipment_Pref
        /// </summary>
        private static List<Equipment_Pref> LoadObjects(List<Equipment_Pref> equipment_prefs)
        {

            // A new list is built, so the list returned to the caller is a separate object from
            // the one filled while reading. The entities in it are the same instances.
            var _equipment_prefs = new List<Equipment_Pref>();

            // Keeps the input order, so results sorted by ORDER BY in the SelectBy overloads stay
            // in that order.
            foreach (Equipment_Pref equipment_pref in equipment_prefs)
                _equipment_prefs.Add(LoadObject(equipment_pref));

            return _equipment_prefs;
        }

        #endregion
    }
}
