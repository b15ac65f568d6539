/*
 * Maps rows of the Project_Prefs table to ProjectPref objects and back, using plain ADO.NET
 * interfaces from DataConnection and AddParameter. Each public method opens its own connection in
 * a using block, builds SQL text from the column-name constants, binds values as parameters, and
 * either reads rows or returns whether any row changed. Every read path turns reader rows into
 * objects with ToObject, then passes them through LoadObject or LoadObjects before returning.
 * Insert writes the database-generated key back into the caller's object through a ref parameter,
 * which is what Update and Delete later use to find the row.
 */
namespace NorlaVio.DataAccessLayer
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using NorlaVio.BusinessEntities;

    /// <summary>
    /// All members are static, so the class holds no per-instance state and the only shared data
    /// are the table and column names set once per type.
    /// </summary>
    public class ProjectPrefs : DataAccessObject
    {
        /// <summary>
        /// Assigned in the static constructor rather than inline, and read by every SQL statement
        /// below, so changing it retargets all queries at once.
        /// </summary>
        private static string _tableName;

        /// <summary>
        /// Each column-name constant is used both in the generated SQL and as the key for reader
        /// lookups in ToObject, so a rename here must still match the real column name or both
        /// reads and writes fail.
        /// </summary>
        private static string _ID = "ID";
        private static string _TradingAs = "TradingAs";
        private static string _LastProjectNum = "LastProjectNum";
        private static string _LastProjectDate = "LastProjectDate";
        private static string _ProjectPrefix = "ProjectPrefix";
        private static string _AutoProjectNum = "AutoProjectNum";
        private static string _AutoEmail = "AutoEmail";
        private static string _EveryChange = "EveryChange";
        private static string _ClientNotif = "ClientNotif";
        private static string _CustNotif = "CustNotif";
        private static string _SuperNotif = "SuperNotif";
        private static string _NotificationEmails = "NotificationEmails";
        private static string _ProjectConditions = "ProjectConditions";
        private static string _ProjectForm = "ProjectForm";
        private static string _ComplexCalculations = "ComplexCalculations";
        private static string _UseProjectStores = "UseProjectStores";
        private static string _GetAssetsFromProjectCharges = "GetAssetsFromProjectCharges";
        private static string _UpdateUser = "UpdateUser";
        private static string _Updated = "Updated";

        /// <summary>
        /// Runs once before any static member is used, so _tableName is always set by the time a
        /// query string is built.
        /// </summary>
        static ProjectPrefs()
        {
            _tableName = "Project_Prefs";
        }

        /// <summary>
        /// Returns every row as a list; an empty table gives an empty list, never null.
        /// </summary>
        public static List<ProjectPref> SelectAll()
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // No WHERE or ORDER BY, so row order is whatever the database returns.
                string commandText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }

            // The raw list is passed through LoadObjects, which builds a new list holding the same
            // ProjectPref instances.
            return LoadObjects(projectprefs);

        }

        /// <summary>
        /// Returns the row with the given key, or null when no row matches.
        /// </summary>
        public static ProjectPref SelectById(Int32 id)
        {
            var projectpref = new ProjectPref();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Produces "SELECT * FROM Project_Prefs WHERE ID=@ID" from the table and key
                // constants.
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row came back, each read overwrites projectpref, so only the
                // last row is kept.
                while (reader.Read())
                {
                    projectpref = ToObject(reader);
                }
            }
            // With no matching row projectpref is still the freshly constructed object, and a key
            // that is not above zero sends control to the null return; a stored row whose ID is 0
            // or negative is also reported as not found.
            if (projectpref.ID > 0)
            {
                return LoadObject(projectpref);
            }

            return null;
        }

        /// <summary>
        /// Equality filter on one column; the enum member's name becomes the column name in the
        /// SQL, so each ProjectPrefFields name must match a real column.
        /// </summary>
        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName, object value)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the value is parameterised; the column name is spliced into the text,
                // giving for example "... WHERE <member name> = @value".
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                // This overload names the parameter with the leading @, while SelectById, Insert,
                // Update and Delete pass names without it; both forms are handed to AddParameter.
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectprefs);
        }

        /// <summary>
        /// Like the equality overload but with a caller-chosen comparison, which is first passed
        /// through CheckOperator before being placed in the SQL.
        /// </summary>
        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName, string operatorType, object value)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // For a field F and operator text op the statement reads "SELECT * FROM
                // Project_Prefs WHERE F <CheckOperator(op)> @value".
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectprefs);
        }

        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName1, string operatorType1, object value1,
                                                    Constants.ProjectPrefFields fieldName2, string operatorType2, object value2)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The fixed " AND " between the two conditions means a row is returned only when
                // both comparisons hold.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +
                                     " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(projectprefs);
        }

        /// <summary>
        /// Same as the two-condition overload, except the word joining the conditions comes from
        /// joinOperand instead of a fixed AND.
        /// </summary>
        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName1, string operatorType1, object value1, string joinOperand,
                                                    Constants.ProjectPrefFields fieldName2, string operatorType2, object value2)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // joinOperand is inserted into the SQL text as given, not through CheckOperator or
                // a parameter, so it must be a valid SQL connective such as AND or OR; the extra
                // spaces around it do not change the query.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +
                                     " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(projectprefs);
        }

        /// <summary>
        /// Three conditions joined by two caller-supplied connectives; with no parentheses in the
        /// text, SQL operator precedence decides grouping, so AND binds tighter than OR (e.g. "A OR
        /// B AND C" means A OR (B AND C)).
        /// </summary>
        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName1, string operatorType1, object value1, string joinOperand1,
                                                    Constants.ProjectPrefFields fieldName2, string operatorType2, object value2, string joinOperand2,
                                                    Constants.ProjectPrefFields fieldName3, string operatorType3, object value3)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Parameters are numbered in the order the conditions appear, so value1 pairs with
                // fieldName1 and so on; swapping arguments silently changes which column each
                // value is compared against.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) +
                                     " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " +
                                     joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(projectprefs);
        }

        /// <summary>
        /// Equality filter with results sorted by another column, ascending by default since no
        /// direction is added.
        /// </summary>
        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName, object value, Constants.ProjectPrefFields sortField)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // sortField is spliced in by its enum name, just like the filter column, so it
                // must also match a real column.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " +
                                     sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectprefs);
        }

        public static List<ProjectPref> SelectBy(Constants.ProjectPrefFields fieldName, string operatorType, object value, Constants.ProjectPrefFields sortField)
        {
            List<ProjectPref> projectprefs = new List<ProjectPref>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " +
                                     sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    projectprefs.Add(ToObject(reader));
                }
            }
            return LoadObjects(projectprefs);
        }


        /// <summary>
        /// Inserts a new row and stores the generated key in projectpref.ID; the ref lets the
        /// caller's variable reflect the new key, and the method returns true when the statement
        /// reports at least one affected row.
        /// </summary>
        public static bool Insert(ref ProjectPref projectpref)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // ID is left out of the column list because the database generates it; the
                // trailing SET @ID = SCOPE_IDENTITY() copies the identity value created by this
                // INSERT in the same scope into the output parameter.
                string commandText = "INSERT INTO " + _tableName + " (" +
                      _TradingAs + ", " +
                      _LastProjectNum + ", " +
                      _LastProjectDate + ", " +
                      _ProjectPrefix + ", " +
                      _AutoProjectNum + ", " +
                      _AutoEmail + ", " +
                      _EveryChange + ", " +
                      _ClientNotif + ", " +
                      _CustNotif + ", " +
                      _SuperNotif + ", " +
                      _NotificationEmails + ", " +
                      _ProjectConditions + ", " +
                      _ProjectForm + ", " +
                      _ComplexCalculations + ", " +
                      _UseProjectStores + ", " +
                      _GetAssetsFromProjectCharges + ", " +
                      _UpdateUser + ", " +
                      _Updated + ") VALUES (@TradingAs, @LastProjectNum, @LastProjectDate, @ProjectPrefix, @AutoProjectNum, @AutoEmail, @EveryChange, @ClientNotif, @CustNotif, @SuperNotif, @NotificationEmails, @ProjectConditions, @ProjectForm, @ComplexCalculations, @UseProjectStores, @GetAssetsFromProjectCharges, @UpdateUser, @Updated) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, commandText);

                AddParameter(cmd, "TradingAs", projectpref.TradingAs);
                AddParameter(cmd, "LastProjectNum", projectpref.LastProjectNum);
                AddParameter(cmd, "LastProjectDate", projectpref.LastProjectDate);
                AddParameter(cmd, "ProjectPrefix", projectpref.ProjectPrefix);
                AddParameter(cmd, "AutoProjectNum", projectpref.AutoProjectNum);
                AddParameter(cmd, "AutoEmail", projectpref.AutoEmail);
                AddParameter(cmd, "EveryChange", projectpref.EveryChange);
                AddParameter(cmd, "ClientNotif", projectpref.ClientNotif);
                AddParameter(cmd, "CustNotif", projectpref.CustNotif);
                AddParameter(cmd, "SuperNotif", projectpref.SuperNotif);
                AddParameter(cmd, "NotificationEmails", projectpref.NotificationEmails);
                AddParameter(cmd, "ProjectConditions", projectpref.ProjectConditions);
                AddParameter(cmd, "ProjectForm", projectpref.ProjectForm);
                AddParameter(cmd, "ComplexCalculations", projectpref.ComplexCalculations);
                AddParameter(cmd, "UseProjectStores", projectpref.UseProjectStores);
                AddParameter(cmd, "GetAssetsFromProjectCharges", projectpref.GetAssetsFromProjectCharges);
                AddParameter(cmd, "UpdateUser", projectpref.UpdateUser);
                AddParameter(cmd, "Updated", projectpref.Updated);
                // Declared as an Int32 output parameter with no input value so the SQL above can
                // assign the new key to it.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter object is fetched before execution so its Value can be read
                // afterwards, once the database has filled it.
                IDataParameter id = (IDataParameter)cmd.Parameters["ID"];

                conn.Open();
                result = cmd.ExecuteNonQuery();
                // Output parameter values are available only after the command has run, so this
                // read must follow ExecuteNonQuery.
                projectpref.ID = (int)id.Value;
            }
            // ExecuteNonQuery returns the count of rows affected, so a successful single-row
            // insert yields true.
            return result > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID equals projectpref.ID; fields left
        /// at their defaults in the object are written as those defaults, not skipped.
        /// </summary>
        public static bool Update(ProjectPref projectpref)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The SET list mirrors the INSERT column list, and the row is located only by the
                // ID constant in the WHERE clause.
                string commandText = "UPDATE " + _tableName + " SET " +
                        _TradingAs + "=@TradingAs, " +
                        _LastProjectNum + "=@LastProjectNum, " +
                        _LastProjectDate + "=@LastProjectDate, " +
                        _ProjectPrefix + "=@ProjectPrefix, " +
                        _AutoProjectNum + "=@AutoProjectNum, " +
                        _AutoEmail + "=@AutoEmail, " +
                        _EveryChange + "=@EveryChange, " +
                        _ClientNotif + "=@ClientNotif, " +
                        _CustNotif + "=@CustNotif, " +
                        _SuperNotif + "=@SuperNotif, " +
                        _NotificationEmails + "=@NotificationEmails, " +
                        _ProjectConditions + "=@ProjectConditions, " +
                        _ProjectForm + "=@ProjectForm, " +
                        _ComplexCalculations + "=@ComplexCalculations, " +
                        _UseProjectStores + "=@UseProjectStores, " +
                        _GetAssetsFromProjectCharges + "=@GetAssetsFromProjectCharges, " +
                        _UpdateUser + "=@UpdateUser, " +
                        _Updated + "=@Updated WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, commandText);

                // ID is bound first even though its placeholder ends the SQL; each value is tied
                // to its placeholder by parameter name, not position.
                AddParameter(cmd, "ID", projectpref.ID);
                AddParameter(cmd, "TradingAs", projectpref.TradingAs);
                AddParameter(cmd, "LastProjectNum", projectpref.LastProjectNum);
                AddParameter(cmd, "LastProjectDate", projectpref.LastProjectDate);
                AddParameter(cmd, "ProjectPrefix", projectpref.ProjectPrefix);
                AddParameter(cmd, "AutoProjectNum", projectpref.AutoProjectNum);
                AddParameter(cmd, "AutoEmail", projectpref.AutoEmail);
                AddParameter(cmd, "EveryChange", projectpref.EveryChange);
                AddParameter(cmd, "ClientNotif", projectpref.ClientNotif);
                AddParameter(cmd, "CustNotif", projectpref.CustNotif);
                AddParameter(cmd, "SuperNotif", projectpref.SuperNotif);
                AddParameter(cmd, "NotificationEmails", projectpref.NotificationEmails);
                AddParameter(cmd, "ProjectConditions", projectpref.ProjectConditions);
                AddParameter(cmd, "ProjectForm", projectpref.ProjectForm);
                AddParameter(cmd, "ComplexCalculations", projectpref.ComplexCalculations);
                AddParameter(cmd, "UseProjectStores", projectpref.UseProjectStores);
                AddParameter(cmd, "GetAssetsFromProjectCharges", projectpref.GetAssetsFromProjectCharges);
                AddParameter(cmd, "UpdateUser", projectpref.UpdateUser);
                AddParameter(cmd, "Updated", projectpref.Updated);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row has the given ID, since zero rows are affected in that
            // case.
            return result > 0;
        }

        /// <summary>
        /// Removes the row by key only; no other field of projectpref is read, so an object with
        /// just ID set is enough.
        /// </summary>
        public static bool Delete(ProjectPref projectpref)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Produces "DELETE FROM Project_Prefs WHERE ID=@ID"; the result is true only if a
                // row with that ID existed.
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, commandText);
                AddParameter(cmd, "ID", projectpref.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Builds one ProjectPref from the reader's current row; columns holding DBNull are
        /// skipped, leaving those properties at whatever a new ProjectPref holds.
        /// </summary>
        private static ProjectPref ToObject(IDataReader reader)
        {
            var projectpref = new ProjectPref();

            // ID has no DBNull check and is parsed from its text form, so a null or non-numeric
            // key throws here.
            projectpref.ID = int.Parse(reader[_ID].ToString());
            if (reader[_TradingAs] != DBNull.Value) { projectpref.TradingAs = reader[_TradingAs].ToString(); }
            if (reader[_LastProjectNum] != DBNull.Value) { projectpref.LastProjectNum = reader[_LastProjectNum].ToString(); }
            // Dates go through text and back with DateTime.Parse, so the conversion uses the
            // current culture's format both ways.
            if (reader[_LastProjectDate] != DBNull.Value) { projectpref.LastProjectDate = DateTime.Parse(reader[_LastProjectDate].ToString()); }
            if (reader[_ProjectPrefix] != DBNull.Value) { projectpref.ProjectPrefix = reader[_ProjectPrefix].ToString(); }
            // bool.Parse accepts only text such as "True" or "False" (case-insensitive), which is
            // what a boolean column value's ToString gives; a numeric value like "1" would throw a
            // FormatException.
            if (reader[_AutoProjectNum] != DBNull.Value) { projectpref.AutoProjectNum = bool.Parse(reader[_AutoProjectNum].ToString()); }
            if (reader[_AutoEmail] != DBNull.Value) { projectpref.AutoEmail = bool.Parse(reader[_AutoEmail].ToString()); }
            if (reader[_EveryChange] != DBNull.Value) { projectpref.EveryChange = bool.Parse(reader[_EveryChange].ToString()); }
            if (reader[_ClientNotif] != DBNull.Value) { projectpref.ClientNotif = bool.Parse(reader[_ClientNotif].ToString()); }
            if (reader[_CustNotif] != DBNull.Value) { projectpref.CustNotif = bool.Parse(reader[_CustNotif].ToString()); }
            if (reader[_SuperNotif] != DBNull.Value) { projectpref.SuperNotif = bool.Parse(reader[_SuperNotif].ToString()); }
            if (reader[_NotificationEmails] != DBNull.Value) { projectpref.NotificationEmails = reader[_NotificationEmails].ToString(); }
            if (reader[_ProjectConditions] != DBNull.Value) { projectpref.ProjectConditions = reader[_ProjectConditions].ToString(); }
            // ProjectForm is read as an integer via its text form, so the column value must print
            // as a whole number.
            if (reader[_ProjectForm] != DBNull.Value) { projectpref.ProjectForm = int.Parse(reader[_ProjectForm].ToString()); }
            if (reader[_ComplexCalculations] != DBNull.Value) { projectpref.ComplexCalculations = bool.Parse(reader[_ComplexCalculations].ToString()); }
            if (reader[_UseProjectStores] != DBNull.Value) { projectpref.UseProjectStores = bool.Parse(reader[_UseProjectStores].ToString()); }
            if (reader[_GetAssetsFromProjectCharges] != DBNull.Value) { projectpref.GetAssetsFromProjectCharges = bool.Parse(reader[_GetAssetsFromProjectCharges].ToString()); }
            if (reader[_UpdateUser] != DBNull.Value) { projectpref.UpdateUser = reader[_UpdateUser].ToString(); }
            if (reader[_Updated] != DBNull.Value) { projectpref.Updated = DateTime.Parse(reader[_Updated].ToString()); }


            return projectpref;
        }

        /// <summary>
        /// Returns the same instance it was given, unchanged; every read path in this class passes
        /// its results through here.
        /// </summary>
        private static ProjectPref LoadObject(ProjectPref projectpref)
        {
            return projectpref;
        }

        /// <summary>
        /// Builds a new list by running each item through LoadObject, keeping the original order;
        /// an empty input gives an empty list.
        /// </summary>
        private static List<ProjectPref> LoadObjects(List<ProjectPref> projectprefs)
        {
            var list = new List<ProjectPref>();
            foreach (ProjectPref item in projectprefs)
            {
                list.Add(LoadObject(item));
            }

            return list;
        }
    }
}
