/*
 * Reads and writes rows of the SWMS table through the shared DataConnection and DataAccessObject
 * helpers, mapping each row to a BusinessEntities.SWMS. Every method opens its own connection in a
 * using block, builds SQL text from the column-name fields and enum member names, binds values as
 * parameters, and then runs either a reader or a non-query. Select methods turn each row into an
 * entity with ToObject, then pass the results through LoadObjects or LoadObject before returning
 * them. Write methods report success when at least one row was affected. Calls share no state
 * except the static column-name strings.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using System.Data;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// A static-only access class; parameter binding goes through DataAccessObject.AddParameter,
    /// and operator text goes through CheckOperator.
    /// </summary>
    public class SWMS : DataAccessObject
    {
        /// <summary>
        /// These table and column names serve both to build SQL text and as reader keys in
        /// ToObject, so each must match the database spelling exactly.
        /// </summary>
        private static string _tableName = "SWMS"; 
        private static string _ID = "ID";
        private static string _JobID = "JobID";
        private static string _TaskID = "TaskID";
        private static string _SOPID = "SOPID";
        private static string _DocID = "DocID";
        private static string _Certifications = "Certifications";
        private static string _Equipment = "Equipment";
        private static string _ControlMeasures = "ControlMeasures";
        private static string _Comments = "Comments";
      

        /// <summary>
        /// Returns every row with no ORDER BY, so the order is whatever the database yields; an
        /// empty table gives an empty list.
        /// </summary>
        public static List<BusinessEntities.SWMS> SelectAll()
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
               
                // Every row is copied into the list while the connection is still open, before the
                // using block disposes it.
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }

            // LoadObjects copies the entities into a new list through LoadObject, keeping their
            // count and order.
            return LoadObjects(listSWMSs);
        }


        /// <summary>
        /// Returns the matching entity or null. If several rows came back, the loop would keep the
        /// last one. If none came back, swms stays the freshly constructed entity, and the ID check
        /// decides the result.
        /// </summary>
        public static BusinessEntities.SWMS SelectById(int id)
        {
            BusinessEntities.SWMS swms = new BusinessEntities.SWMS();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);

                DataAccessObject.AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    swms = ToObject(reader);
                }
            }
            // Only an ID above zero counts as found, so a row whose ID is zero or negative is also
            // reported as null.
            if (swms.ID > 0)
                return LoadObject(swms);
            else
                return null;
        }

        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName, object value)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName1, string operatorType1, object value1, Constants.SWMSFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value1", value1);
                DataAccessObject.AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.SWMSFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand +" "+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value1", value1);
                DataAccessObject.AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        /// <summary>
        /// The three conditions are joined by joinOperand1 and joinOperand2 without parentheses, so
        /// SQL precedence applies. With OR then AND, A OR B AND C is evaluated as A OR (B AND C).
        /// </summary>
        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.SWMSFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.SWMSFields fieldName3, string operatorType3, object value3)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 +" "+ fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 +" "+ fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value1", value1);
                DataAccessObject.AddParameter(command, "@value2", value2);
                DataAccessObject.AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        /// <summary>
        /// Filters on equality and orders by sortField; no direction is given, so SQL sorts
        /// ascending.
        /// </summary>
        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName, object value, Constants.SWMSFields sortField)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }

        /// <summary>
        /// Uses the operator filter from CheckOperator plus ORDER BY sortField, which sorts
        /// ascending by default.
        /// </summary>
        public static List<BusinessEntities.SWMS> SelectBy(Constants.SWMSFields fieldName, string operatorType,  object value, Constants.SWMSFields sortField)
        {
            List<BusinessEntities.SWMS> listSWMSs = new List<BusinessEntities.SWMS>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    listSWMSs.Add(ToObject(reader));
                }
            }
            return LoadObjects(listSWMSs);
        }


        public static bool Insert(ref BusinessEntities.SWMS swms)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the last identity value generated in the current scope,
                // so the key comes from this INSERT even if other sessions insert rows at the same
                // moment.
                string query = "INSERT INTO " + _tableName + " (" + _JobID + ", " + _TaskID + ", " + _SOPID + ", " + _DocID + ", " + _Certifications + ", " + _Equipment + ", " + _ControlMeasures + ", " + _Comments + ") VALUES (@JobID, @TaskID, @SOPID, @DocID, @Certifications, @Equipment, @ControlMeasures, @Comments) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "JobID", swms.JobID);
                DataAccessObject.AddParameter(command, "TaskID", swms.TaskID);
                DataAccessObject.AddParameter(command, "SOPID", swms.SOPID);
                DataAccessObject.AddParameter(command, "DocID", swms.DocID);
                DataAccessObject.AddParameter(command, "Certifications", swms.Certifications);
                DataAccessObject.AddParameter(command, "Equipment", swms.Equipment);
                DataAccessObject.AddParameter(command, "ControlMeasures", swms.ControlMeasures);
                DataAccessObject.AddParameter(command, "Comments", swms.Comments);
                DataAccessObject.AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the output parameter is kept so its value can be read after
                // execution. For example, if the new row is given identity 57, swms.ID is set to
                // 57.
                IDataParameter pID = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                rows = command.ExecuteNonQuery();
                // The output parameter is filled only once ExecuteNonQuery has run, so this read
                // must follow it; the cast expects the value to be an int.
                swms.ID = (int)pID.Value;
            }

            return rows > 0;
        }

        /// <summary>
        /// Overwrites all eight non-key columns of the row whose ID equals swms.ID, so the entity
        /// must carry every current value, not just the changed ones. Returns false when no row has
        /// that ID.
        /// </summary>
        public static bool Update(BusinessEntities.SWMS swms)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _JobID + "=@JobID, " + _TaskID + "=@TaskID, " + _SOPID + "=@SOPID, " + _DocID + "=@DocID, " + _Certifications + "=@Certifications, " + _Equipment + "=@Equipment, " + _ControlMeasures + "=@ControlMeasures, " + _Comments + "=@Comments WHERE " + _ID + "  =@ID";
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "ID", swms.ID);
                DataAccessObject.AddParameter(command, "JobID", swms.JobID);
                DataAccessObject.AddParameter(command, "TaskID", swms.TaskID);
                DataAccessObject.AddParameter(command, "SOPID", swms.SOPID);
                DataAccessObject.AddParameter(command, "DocID", swms.DocID);
                DataAccessObject.AddParameter(command, "Certifications", swms.Certifications);
                DataAccessObject.AddParameter(command, "Equipment", swms.Equipment);
                DataAccessObject.AddParameter(command, "ControlMeasures", swms.ControlMeasures);
                DataAccessObject.AddParameter(command, "Comments", swms.Comments);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }
            return rows > 0;
        }

        /// <summary>
        /// Uses only swms.ID from the entity; returns false when no row had that ID.
        /// </summary>
        public static bool Delete(BusinessEntities.SWMS swms)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);
                DataAccessObject.AddParameter(command, "ID", swms.ID);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }

            return rows > 0;
        }
		
		/// <summary>
		/// Removes every row with no filter; returns false if the table was already empty.
		/// </summary>
		public static bool DeleteAll()
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "DELETE FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
                rows = command.ExecuteNonQuery();
            }

            return rows > 0;
        }

        /// <summary>
        /// Maps the reader's current row to a new entity. ID is parsed directly, so the column must
        /// hold a value: DBNull would give an empty string that int.Parse rejects. Every other
        /// column is assigned only when it is not DBNull; otherwise the entity keeps its defaults.
        /// </summary>
        private static BusinessEntities.SWMS ToObject(IDataReader reader)
        {
           BusinessEntities.SWMS swms = new BusinessEntities.SWMS();
           swms.ID = int.Parse(reader[_ID].ToString());
		   // Integer columns go through ToString and then int.Parse, so stored values must print
		   // as plain integers; for example, 42 becomes "42" and then 42.
		   if(reader[_JobID] != DBNull.Value)
				swms.JobID = int.Parse(reader[_JobID].ToString());
			if(reader[_TaskID] != DBNull.Value)
				swms.TaskID = int.Parse(reader[_TaskID].ToString());
			if(reader[_SOPID] != DBNull.Value)
				swms.SOPID = int.Parse(reader[_SOPID].ToString());
			if(reader[_DocID] != DBNull.Value)
				swms.DocID = int.Parse(reader[_DocID].ToString());
			if(reader[_Certifications] != DBNull.Value)
				swms.Certifications = reader[_Certifications].ToString();
			if(reader[_Equipment] != DBNull.Value)
				swms.Equipment = reader[_Equipment].ToString();
			if(reader[_ControlMeasures] != DBNull.Value)
				swms.ControlMeasures = reader[_ControlMeasures].ToString();
			if(reader[_Comments] != DBNull.Value)
				swms.Comments = reader[_Comments].ToString();
			
            return swms;
        }

        /// <summary>
        /// Returns the entity unchanged; every select result passes through here.
        /// </summary>
        private static BusinessEntities.SWMS LoadObject(BusinessEntities.SWMS swms)
        {
            return swms;
        }

        /// <summary>
        /// Builds a new list by passing each entity through LoadObject, keeping count and order; an
        /// empty input gives an empty list.
        /// </summary>
        private static List<BusinessEntities.SWMS> LoadObjects(List<BusinessEntities.SWMS> swmss)
        {
            List<BusinessEntities.SWMS> objs = new List<BusinessEntities.SWMS>();
            foreach (BusinessEntities.SWMS swms in swmss)
            {
                objs.Add(LoadObject(swms));
            }
            return objs;
        }
    }
}
