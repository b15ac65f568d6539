/*
 * Maps rows of the Satisfactions table to BusinessEntities.Satisfaction objects through static
 * select, insert, update and delete methods. Each method opens its own connection from
 * DataConnection, builds SQL from the private column-name fields, binds values with the inherited
 * AddParameter helper, and lets the using block dispose the connection. Rows become entities in
 * ToObject, and every read result passes through LoadObject or LoadObjects before it is returned.
 * The SelectBy overloads take the column from SatisfactionFields and run operator strings through
 * CheckOperator before putting them in the WHERE clause.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data;

namespace NorlaVio.DataAccessLayer
{
    public class Satisfactions : DataAccessObject
    {
        /// <summary>
        /// Table and column names spliced into the SQL text; ToObject also reads row values by
        /// these names, so they must match the schema.
        /// </summary>
        private static string _tableName = "Satisfactions";
        private static string _ID = "ID";
        private static string _Description = "Description";
        private static string _Points = "Points";
        
        /// <summary>
        /// Retrieves all records from the Satisfactions table and returns them as a list of Satisfaction.
        /// </summary>
        /// <returns></returns>
        public static List<BusinessEntities.Satisfaction> SelectAll()
        {
            var data = new List<BusinessEntities.Satisfaction>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                var reader = cmd.ExecuteReader();
                // Every row is turned into an entity before the using block closes the connection.
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        /// <summary>
        /// Retrieves a specific record from the Satisfactions table.
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static BusinessEntities.Satisfaction SelectById(int id)
        {
            // A fresh placeholder entity that a matching row replaces; the ID check at the end
            // tells the two apart.
            var data = new BusinessEntities.Satisfaction();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data = ToObject(reader);
                }
            }
            // Returns null unless the kept entity has a positive ID, so a missing row gives null
            // rather than an empty Satisfaction.
            return data.ID > 0 ? LoadObject(data) : null;
        }

        public static List<BusinessEntities.Satisfaction> SelectBy(SatisfactionFields fieldName, object value)
        {
            var data = new List<BusinessEntities.Satisfaction>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The SatisfactionFields member name is used as the column name, so members must
                // match column spellings; only the value is bound as a parameter.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.Satisfaction> SelectBy(SatisfactionFields fieldName, string operatorType, object value)
        {
            var data = new List<BusinessEntities.Satisfaction>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator passes through CheckOperator before it is placed between the column
                // and @value.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.Satisfaction> SelectBy(SatisfactionFields fieldName, object value, SatisfactionFields sortField)
        {
            var data = new List<BusinessEntities.Satisfaction>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ORDER BY has no direction, so the results are sorted ascending by sortField.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.Satisfaction> SelectBy(SatisfactionFields fieldName, string operatorType, object value, SatisfactionFields sortField)
        {
            var data = new List<BusinessEntities.Satisfaction>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines the checked operator with an ascending sort on sortField.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        /// <summary>
        /// Passed by ref so that the generated ID is written back into the caller's entity.
        /// </summary>
        public static bool Insert(ref BusinessEntities.Satisfaction satisfaction)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ID is omitted from the column list because the database assigns it;
                // SCOPE_IDENTITY() returns the identity created by this INSERT into @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _Description + ", " + _Points + ") VALUES (@Description, @Points) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                
                AddParameter(cmd, "Description", satisfaction.Description);
                AddParameter(cmd, "Points", satisfaction.Points);
                // An output parameter with no input value; its Value is filled only when the
                // command runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idPrm = (IDataParameter)cmd.Parameters["ID"]; 
                conn.Open();
                {
                    // The rows-affected count from the INSERT decides the return value.
                    result = cmd.ExecuteNonQuery();
                    // The new ID is read only after execution, and the cast expects an Int32, as
                    // the parameter's DbType declares.
                    satisfaction.ID = (int)idPrm.Value;
                }
            }
            return result > 0;
        }
        public static bool Update(BusinessEntities.Satisfaction satisfaction)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Overwrites Description and Points on the row whose ID matches; the ID is not
                // changed.
                string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description, " + _Points + "=@Points WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);
                
                AddParameter(cmd, "ID", satisfaction.ID);
                AddParameter(cmd, "Description", satisfaction.Description);
                AddParameter(cmd, "Points", satisfaction.Points);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row carried that ID.
            return result > 0;
        }
        #region Helper Methods

        /// <summary>
        /// Reads the reader's current row, so it must be called only after a successful Read.
        /// </summary>
        private static BusinessEntities.Satisfaction ToObject(IDataReader reader)
        {
            var satisfaction = new BusinessEntities.Satisfaction();
            // ID has no DBNull check and is parsed from its text, so a NULL ID cannot be read.
            satisfaction.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Description] != DBNull.Value) satisfaction.Description = reader[_Description].ToString();
            // Points is parsed from the column's text, so it must be a whole number: a stored 15
            // becomes "15" and then 15. A NULL leaves the entity's starting value.
            if (reader[_Points] != DBNull.Value) satisfaction.Points = int.Parse(reader[_Points].ToString());
            return satisfaction;
        }
        /// <summary>
        /// Adds more details to the satisfaction passed in by fetching and populating subitems.
        /// </summary>
        /// <param name="satisfaction"></param>
        /// <returns></returns>
        private static BusinessEntities.Satisfaction LoadObject(BusinessEntities.Satisfaction satisfaction)
        {
            // Returns the entity unchanged, so the read methods give back exactly what ToObject
            // built.
            return satisfaction;
        }

        /// <summary>
        /// Iterates through the satisfactions list and calls <see cref="LoadObject(BusinessEntities.Satisfaction satisfaction)"/> on each satisfaction
        /// </summary>
        /// <param name="satisfactions"></param>
        /// <returns></returns>
        private static List<BusinessEntities.Satisfaction> LoadObjects(List<BusinessEntities.Satisfaction> satisfactions)
        {
            // Builds a new list holding the same instances, in the same order as the input.
            var data = new List<BusinessEntities.Satisfaction>();

            foreach (var satisfaction in satisfactions)
            {
                data.Add(LoadObject(satisfaction));
            }

            return data;
        }
        #endregion

        /// <summary>
        /// Removes a specific record from the Satisfactions table.
        /// </summary>
        /// <returns>Returns true if the operation is successful.</returns>
        public static bool Delete(BusinessEntities.Satisfaction satisfaction)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the entity's ID is used; its Description and Points play no part.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", satisfaction.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row matched, such as a record already removed.
            return result > 0;
        }
    }
}
