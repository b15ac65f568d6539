/*
 * Maps rows of the CrewTypes table, which has only ID and Description, to
 * BusinessEntities.CrewType objects, following the same connect, build, bind, execute and read
 * steps as the other data access classes. Reads pass each row through ToObject and then
 * LoadObjects or LoadObject; writes return whether any row was affected. Only single-condition
 * filters are offered, with or without a sort, and there is no bulk delete.
 */
namespace NorlaVio.DataAccessLayer
{
    using System.Collections.Generic;
    using System.Data;

    using NorlaVio.BusinessEntities;

    public class CrewTypes : DataAccessObject
    {
        /// <summary>
        /// Table name used in every query here; the entity type it maps to is named CrewType,
        /// singular.
        /// </summary>
        private static string _tableName = "CrewTypes";

        /// <summary>
        /// Column names read by ToObject and spliced into SQL; they must match what SELECT *
        /// returns.
        /// </summary>
        private static string _ID = "ID";
        private static string _Description = "Description";

        /// <summary>
        /// Returns every row in database order; an empty table gives an empty list.
        /// </summary>
        public static List<BusinessEntities.CrewType> SelectAll()
        {
            List<BusinessEntities.CrewType> crewtypess = new List<BusinessEntities.CrewType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    crewtypess.Add(ToObject(reader));
                }
            }

            return LoadObjects(crewtypess);
        }

        /// <summary>
        /// Key lookup that returns null instead of an entity when no usable row is found.
        /// </summary>
        public static BusinessEntities.CrewType SelectById(int id)
        {
            var crewtypes = new BusinessEntities.CrewType();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // With several matching rows, the last one read replaces the earlier ones.
                while (reader.Read())
                {
                    crewtypes = ToObject(reader);
                }
            }

            // An unread result keeps the constructor's ID, and any ID of zero or less returns
            // null.
            return crewtypes.ID <= 0 ? null : LoadObject(crewtypes);
        }

        public static List<BusinessEntities.CrewType> SelectBy(Constants.CrewTypeFields fieldName, object value)
        {
            List<BusinessEntities.CrewType> crewtypess = new List<BusinessEntities.CrewType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    crewtypess.Add(ToObject(reader));
                }
            }

            return LoadObjects(crewtypess);
        }

        public static List<BusinessEntities.CrewType> SelectBy(Constants.CrewTypeFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.CrewType> crewtypess = new List<BusinessEntities.CrewType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    crewtypess.Add(ToObject(reader));
                }
            }

            return LoadObjects(crewtypess);
        }

        /// <summary>
        /// Adds an ascending sort; filtering on one field and sorting on another appends " ORDER BY
        /// " plus the sort member's name.
        /// </summary>
        public static List<BusinessEntities.CrewType> SelectBy(Constants.CrewTypeFields fieldName, object value, Constants.CrewTypeFields sortField)
        {
            List<BusinessEntities.CrewType> crewtypess = new List<BusinessEntities.CrewType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    crewtypess.Add(ToObject(reader));
                }
            }

            return LoadObjects(crewtypess);
        }

        /// <summary>
        /// Operator filter plus ascending sort on sortField.
        /// </summary>
        public static List<BusinessEntities.CrewType> SelectBy(Constants.CrewTypeFields fieldName, string operatorType, object value, Constants.CrewTypeFields sortField)
        {
            List<BusinessEntities.CrewType> crewtypess = new List<BusinessEntities.CrewType>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    crewtypess.Add(ToObject(reader));
                }
            }

            return LoadObjects(crewtypess);
        }
        
        /// <summary>
        /// Inserts only Description; the database assigns ID, which is read back into the passed
        /// entity.
        /// </summary>
        public static bool Insert(ref BusinessEntities.CrewType crewtype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Produces "INSERT INTO CrewTypes (Description) VALUES (@Description) SET @ID =
                // SCOPE_IDENTITY();", one batch, so @ID holds this insert's identity.
                string query = "INSERT INTO " + _tableName + " (" +
                     _Description +
             ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "Description", crewtype.Description);
             
                // The output @ID must be registered before execution so the batch can assign it.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter parameter = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // Unboxing throws if the output value is DBNull or not an int.
                crewtype.ID = (int)parameter.Value;
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Rewrites Description for the row with the entity's ID; false when that ID matches no
        /// row.
        /// </summary>
        public static bool Update(BusinessEntities.CrewType crewtype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName +
                    " SET " +
                    _Description + "=@Description" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", crewtype.ID);
                AddParameter(cmd, "Description", crewtype.Description);
              
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// Deletes by the entity's ID alone; false when nothing matched.
        /// </summary>
        public static bool Delete(BusinessEntities.CrewType crewtype)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", crewtype.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return (rowsAffected > 0);
        }

        /// <summary>
        /// int.Parse on ID's text throws on DBNull or non-integer values; a DBNull Description
        /// leaves the default.
        /// </summary>
        private static BusinessEntities.CrewType ToObject(IDataReader reader)
        {
            BusinessEntities.CrewType crewtypes = new BusinessEntities.CrewType();

            crewtypes.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Description] != System.DBNull.Value)
                crewtypes.Description = reader[_Description].ToString();
           
            return crewtypes;
        }

        /// <summary>
        /// Returns the entity as is; every read path passes through here.
        /// </summary>
        private static BusinessEntities.CrewType LoadObject(BusinessEntities.CrewType crewtype)
        {
            return crewtype;
        }

        /// <summary>
        /// Copies references into a new list, same order and same instances; empty in gives empty
        /// out.
        /// </summary>
        private static List<BusinessEntities.CrewType> LoadObjects(List<BusinessEntities.CrewType> crewtypes)
        {
            List<BusinessEntities.CrewType> cs = new List<BusinessEntities.CrewType>();
            foreach (BusinessEntities.CrewType a in crewtypes)
            {
                cs.Add(LoadObject(a));
            }
            return cs;
        }
    }
}
