/*
 * Provides create, read, update and delete access to the Allowances table, where each row becomes
 * an Allowance with an integer ID and an optional Description. Each public method works on its own
 * connection, disposed by a using block, with SQL text assembled from the static name fields and
 * values bound through AddParameter. Rows pass through ToObject and then LoadObject or LoadObjects
 * on the way out, and writes return true only when the database reports affected rows.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class Allowances : DataAccessObject
    {
        /// <summary>
        /// The table name here is plural; these strings both build the SQL and index the reader in
        /// ToObject.
        /// </summary>
        static string _tableName = "Allowances";
        static string _ID = "ID";
        static string _Description = "Description";

        /// <summary>
        /// Returns all rows unsorted, or an empty list when the table is empty.
        /// </summary>
        public static List<Allowance> SelectAll()
        {
            List<Allowance> allowances = new List<Allowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    allowances.Add(ToObject(reader));
                }
            }
            return LoadObjects(allowances);

        }

        /// <summary>
        /// Returns null when the lookup leaves a non-positive ID.
        /// </summary>
        public static Allowance SelectById(int id)
        {
            Allowance allowance = new Allowance();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                // If the key matched more than one row, the last one read replaces the earlier
                // ones.
                while (reader.Read())
                {
                    allowance = ToObject(reader);
                }
            }
            // With no row read, allowance is the freshly constructed object, so its constructor's
            // ID decides whether null is returned.
            if (allowance.ID > 0)
                return LoadObject(allowance);
            return null;

        }

        public static List<Allowance> SelectBy(Constants.AllowanceFields fieldName, object value)
        {
            List<Allowance> allowances = new List<Allowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    allowances.Add(ToObject(reader));
                }
            }

            return LoadObjects(allowances);
        }

        public static List<Allowance> SelectBy(Constants.AllowanceFields fieldName, string operatorType, object value)
        {
            List<Allowance> allowances = new List<Allowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    allowances.Add(ToObject(reader));
                }
            }

            return LoadObjects(allowances);
        }

        /// <summary>
        /// Orders by a second enum-named column in the database's default direction.
        /// </summary>
        public static List<Allowance> SelectBy(Constants.AllowanceFields fieldName, object value, Constants.AllowanceFields sortField)
        {
            List<Allowance> allowances = new List<Allowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    allowances.Add(ToObject(reader));
                }
            }

            return LoadObjects(allowances);
        }

        /// <summary>
        /// Combines the operator filter with ORDER BY on sortField.
        /// </summary>
        public static List<Allowance> SelectBy(Constants.AllowanceFields fieldName,  string operatorType, object value, Constants.AllowanceFields sortField)
        {
            List<Allowance> allowances = new List<Allowance>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    allowances.Add(ToObject(reader));
                }
            }

            return LoadObjects(allowances);
        }

        public static bool Insert(ref Allowance allowance)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName
                        + " (" + _Description
                        + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "Description", allowance.Description);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // Kept so the output value can be read after ExecuteNonQuery runs.
                IDataParameter outParameter = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // The unboxing cast throws if the output is DBNull; otherwise the new ID is
                // visible to the caller through ref.
                allowance.ID = (int)outParameter.Value;

            }

            return result > 0;
        }

        /// <summary>
        /// Changes Description on the row matching allowance.ID; no match gives false.
        /// </summary>
        public static bool Update(Allowance allowance)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET "
                            + _Description + "=@Description WHERE "
                            + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", allowance.ID);
                AddParameter(cmd, "Description", allowance.Description);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// Uses only allowance.ID and returns false when nothing was deleted.
        /// </summary>
        public static bool Delete(Allowance allowance)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", allowance.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return result > 0;
        }

        /// <summary>
        /// ID goes through ToString and Int32.Parse, so a NULL ID throws FormatException; a NULL
        /// Description leaves the property at its default.
        /// </summary>
        private static Allowance ToObject(IDataReader reader)
        {
            Allowance allowance = new Allowance();
            allowance.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_Description] != DBNull.Value) allowance.Description = reader[_Description].ToString();
            return allowance;
        }

        /// <summary>
        /// Returns its input unchanged, and it is the single step every query's objects pass
        /// through.
        /// </summary>
        private static Allowance LoadObject(Allowance allowance)
        {
            return allowance;

        }

        /// <summary>
        /// Produces a new list with the same objects in the same order; empty input gives an empty
        /// list.
        /// </summary>
        private static List<Allowance> LoadObjects(List<Allowance> allowances)
        {
            List<Allowance> _Allowances = new List<Allowance>();
            foreach (Allowance item in allowances)
            {
                _Allowances.Add(LoadObject(item));
            }
            return _Allowances;
        }
    }
}
