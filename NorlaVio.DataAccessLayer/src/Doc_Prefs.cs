using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for Doc_Prefs, which holds one settings row per organisation: numbering, prefix,
    /// notification flags and e-mails, form choice and file clean-up. The entity type is written as
    /// BusinessEntities.Doc_Prefs because this class has the same name.
    /// </summary>
    public class Doc_Prefs : DataAccessObject
    {
        /// <summary>
        /// Table and column names are joined straight into the SQL text and must match the schema
        /// exactly.
        /// </summary>
        private static string _tableName = "Doc_Prefs";
        #region Field Properties
        /// <summary>
        /// Gets the table field name mapped to ID
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Gets the table field name mapped to Organisation
        /// </summary>
        private static string _Organisation = "Organisation";
        /// <summary>
        /// Gets the table field name mapped to LastDocNum
        /// </summary>
        private static string _LastDocNum = "LastDocNum";
        /// <summary>
        /// Gets the table field name mapped to LastDocDate
        /// </summary>
        private static string _LastDocDate = "LastDocDate";
        /// <summary>
        /// Gets the table field name mapped to DocPrefix
        /// </summary>
        private static string _DocPrefix = "DocPrefix";
        /// <summary>
        /// Gets the table field name mapped to AutoDocNum
        /// </summary>
        private static string _AutoDocNum = "AutoDocNum";
        /// <summary>
        /// Gets the table field name mapped to AutoDocEmail
        /// </summary>
        private static string _AutoDocEmail = "AutoDocEmail";
        /// <summary>
        /// Gets the table field name mapped to DocEveryChange
        /// </summary>
        private static string _DocEveryChange = "DocEveryChange";
        /// <summary>
        /// Gets the table field name mapped to DocClientNotif
        /// </summary>
        private static string _DocClientNotif = "DocClientNotif";
        /// <summary>
        /// Gets the table field name mapped to DocSuperNotif
        /// </summary>
        private static string _DocSuperNotif = "DocSuperNotif";
        /// <summary>
        /// Gets the table field name mapped to DocNotificationEmails
        /// </summary>
        private static string _DocNotificationEmails = "DocNotificationEmails";
        /// <summary>
        /// Gets the table field name mapped to DocForm
        /// </summary>
        private static string _DocForm = "DocForm";
        /// <summary>
        /// Gets the table field name mapped to DeleteFileFromFolder
        /// </summary>
        private static string _DeleteFileFromFolder = "DeleteFileFromFolder";
        #endregion
        #region Select Methods
        /// <summary>
        /// Retrieves All Doc_Prefs Objects
        /// </summary>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectAll()
        {
            // Returns every settings row. An empty table gives an empty list, never null.
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Retrieves one Doc_Prefs by a specific ID
        /// </summary>
        /// <param name="id"></param>
        /// <returns>Doc_Prefs</returns>
        public static BusinessEntities.Doc_Prefs SelectById(int id)
        {
            // Starts with an empty entity whose ID stays at its default, so the ID check below can
            // tell when no row was read.
            BusinessEntities.Doc_Prefs doc_prefs = new BusinessEntities.Doc_Prefs();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName,_ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ID is expected to be unique. If several rows matched, the last one read would
                // win.
                while (reader.Read())
                    {
                        doc_prefs = ToObject(reader);
                    }
            }
            // No row, or a row whose ID is zero or below, gives null.
            if (doc_prefs.ID > 0)
            {
                return LoadObject(doc_prefs);
            } else
            {
                return null;
            }
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by a specific field's value
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="value"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName, object value)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum name of fieldName becomes the column name in the SQL. The value is
                // always bound as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by a specific field's value using a comparison operator
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="operatorType"></param>
        /// <param name="value"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as it is, so it must be a valid SQL
                // comparison such as "=", "<", or "LIKE".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by 2 field values and 2 operators
        /// </summary>
        /// <param name="fieldName1"></param>
        /// <param name="operatorType1"></param>
        /// <param name="value1"></param>
        /// <param name="fieldName2"></param>
        /// <param name="value2"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName1, string operatorType1, object value1, Doc_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both conditions must hold, because AND is fixed here. Each value has its own
                // parameter, @value1 and @value2.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by 2 field values, 2 operators and an SQL join operand (AND or OR)
        /// </summary>
        /// <param name="fieldName1"></param>
        /// <param name="operatorType1"></param>
        /// <param name="value1"></param>
        /// <param name="fieldName2"></param>
        /// <param name="value2"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand, Doc_PrefsFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // joinOperand is placed between the two conditions as raw text, for example AND or
                // OR. The extra spaces around it have no effect on the SQL.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by 3 field values, 3 operators and and an SQL join operand (AND or OR)
        /// </summary>
        /// <param name="fieldName1"></param>
        /// <param name="operatorType1"></param>
        /// <param name="value1"></param>
        /// <param name="joinOperand1"></param>
        /// <param name="fieldName2"></param>
        /// <param name="operatorType2"></param>
        /// <param name="value2"></param>
        /// <param name="joinOperand2"></param>
        /// <param name="fieldName3"></param>
        /// <param name="operatorType3"></param>
        /// <param name="value3"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1, Doc_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2, Doc_PrefsFields fieldName3, string operatorType3, object value3)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // No brackets are added, so SQL precedence decides the grouping. AND binds tighter
                // than OR. For example, "A OR B AND C" is evaluated as A OR (B AND C).
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by a specific field's value sorted by the order given
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="value"></param>
        /// <param name="sortField"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName, object value, Doc_PrefsFields sortField)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Equality filter, sorted ascending by the enum name of sortField.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        /// <summary>
        /// Gets a list of Doc_Prefs by a specific field's value sorted by the order given using a comparison operator
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="operatorType"></param>
        /// <param name="value"></param>
        /// <param name="sortField"></param>
        /// <returns>List<Doc_Prefs></returns>
        public static List<BusinessEntities.Doc_Prefs> SelectBy(Doc_PrefsFields fieldName, string operatorType, object value, Doc_PrefsFields sortField)
        {
            List<BusinessEntities.Doc_Prefs> doc_prefss = new List<BusinessEntities.Doc_Prefs>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Operator filter with sorting. operatorType goes in as raw SQL, and sortField
                // must name a real column.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        doc_prefss.Add(ToObject(reader));
                    }
            }
            return LoadObjects(doc_prefss);
        }
        #endregion
        #region Modify Methods
        /// <summary>
        /// Inserts a new Doc_Prefs record and returns the updated domain object with the new identifier inserted into it.
        /// </summary>
        /// <param name="doc_prefs"></param>
        /// <returns>bool</returns>
        public static bool Insert(ref BusinessEntities.Doc_Prefs doc_prefs)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order and have the
                // same length. The trailing SET statement returns the identity of this insert
                // through @ID.
                string sql = "INSERT INTO " + _tableName + " (" + _Organisation + ", " + _LastDocNum + ", " + _LastDocDate + ", " + _DocPrefix + ", " + _AutoDocNum + ", " + _AutoDocEmail + ", " + _DocEveryChange + ", " + _DocClientNotif + ", " + _DocSuperNotif + ", " + _DocNotificationEmails + ", " + _DocForm + ", " + _DeleteFileFromFolder + ") VALUES (@Organisation, @LastDocNum, @LastDocDate, @DocPrefix, @AutoDocNum, @AutoDocEmail, @DocEveryChange, @DocClientNotif, @DocSuperNotif, @DocNotificationEmails, @DocForm, @DeleteFileFromFolder) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "Organisation", doc_prefs.Organisation);
                AddParameter(cmd, "LastDocNum", doc_prefs.LastDocNum);
                // LastDocDate is sent as the entity's DateTime value. If it has never been set,
                // its default value is what gets written to the column.
                AddParameter(cmd, "LastDocDate", doc_prefs.LastDocDate);
                AddParameter(cmd, "DocPrefix", doc_prefs.DocPrefix);
                AddParameter(cmd, "AutoDocNum", doc_prefs.AutoDocNum);
                AddParameter(cmd, "AutoDocEmail", doc_prefs.AutoDocEmail);
                AddParameter(cmd, "DocEveryChange", doc_prefs.DocEveryChange);
                AddParameter(cmd, "DocClientNotif", doc_prefs.DocClientNotif);
                AddParameter(cmd, "DocSuperNotif", doc_prefs.DocSuperNotif);
                AddParameter(cmd, "DocNotificationEmails", doc_prefs.DocNotificationEmails);
                AddParameter(cmd, "DocForm", doc_prefs.DocForm);
                AddParameter(cmd, "DeleteFileFromFolder", doc_prefs.DeleteFileFromFolder);
                // This is an output param that we'll use after the insert
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The output parameter retrieves the new identifier after inserting the record into the table.
                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // Cast straight to int, which throws if the output value is DBNull. The new ID
                // reaches the caller through the ref parameter.
                doc_prefs.ID = (int)outputParam.Value;
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Updates a Doc_Prefs record.
        /// </summary>
        /// <param name="doc_prefs"></param>
        /// <returns>bool</returns>
        public static bool Update(BusinessEntities.Doc_Prefs doc_prefs)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Rewrites every settings column for the row with this ID, so the caller must pass
                // a fully loaded object. Any field left at its default overwrites the stored
                // value.
                string sql = "UPDATE " + _tableName + " SET " + _Organisation + "=@Organisation, " + _LastDocNum + "=@LastDocNum, " + _LastDocDate + "=@LastDocDate, " + _DocPrefix + "=@DocPrefix, " + _AutoDocNum + "=@AutoDocNum, " + _AutoDocEmail + "=@AutoDocEmail, " + _DocEveryChange + "=@DocEveryChange, " + _DocClientNotif + "=@DocClientNotif, " + _DocSuperNotif + "=@DocSuperNotif, " + _DocNotificationEmails + "=@DocNotificationEmails, " + _DocForm + "=@DocForm, " + _DeleteFileFromFolder + "=@DeleteFileFromFolder WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // The order in which parameters are added does not change which placeholder they
                // fill here, because each one is bound by name.
                AddParameter(cmd, "ID", doc_prefs.ID);
                AddParameter(cmd, "Organisation", doc_prefs.Organisation);
                AddParameter(cmd, "LastDocNum", doc_prefs.LastDocNum);
                AddParameter(cmd, "LastDocDate", doc_prefs.LastDocDate);
                AddParameter(cmd, "DocPrefix", doc_prefs.DocPrefix);
                AddParameter(cmd, "AutoDocNum", doc_prefs.AutoDocNum);
                AddParameter(cmd, "AutoDocEmail", doc_prefs.AutoDocEmail);
                AddParameter(cmd, "DocEveryChange", doc_prefs.DocEveryChange);
                AddParameter(cmd, "DocClientNotif", doc_prefs.DocClientNotif);
                AddParameter(cmd, "DocSuperNotif", doc_prefs.DocSuperNotif);
                AddParameter(cmd, "DocNotificationEmails", doc_prefs.DocNotificationEmails);
                AddParameter(cmd, "DocForm", doc_prefs.DocForm);
                AddParameter(cmd, "DeleteFileFromFolder", doc_prefs.DeleteFileFromFolder);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Deletes a Doc_Prefs record.
        /// </summary>
        /// <param name="doc_prefs"></param>
        /// <returns>bool</returns>
        public static bool Delete(BusinessEntities.Doc_Prefs doc_prefs)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Removes one settings row by ID. Only ID is read from the object.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName,_ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", doc_prefs.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Deletes all Doc_Prefs records.
        /// </summary>
        /// <returns>bool</returns>
        public static bool DeleteAll()
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Deletes every row in the table with no filter. It returns false only when the
                // table was already empty.
                string sql = "DELETE FROM " + _tableName ;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        #endregion
        #region Helper Methods
        /// <summary>
        /// Converts a data reader object to a Doc_Prefs object
        /// </summary>
        /// <param name="reader"></param>
        /// <returns> Doc_Prefs</returns>
        private static BusinessEntities.Doc_Prefs ToObject(IDataReader reader)
        {
            BusinessEntities.Doc_Prefs doc_prefs = new BusinessEntities.Doc_Prefs();
            // ID is read without a DBNull check, so a null ID column would make the parse throw.
            doc_prefs.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Organisation] != DBNull.Value)
            {
                // The text form of the column is parsed, so the stored value must be a whole
                // number within the range of int.
                doc_prefs.Organisation = int.Parse(reader[_Organisation].ToString());
            }
            if (reader[_LastDocNum] != DBNull.Value)
            {
                // LastDocNum is kept as text, not a number, so any prefix or padding stored in it
                // survives the round trip.
                doc_prefs.LastDocNum = reader[_LastDocNum].ToString();
            }
            if (reader[_LastDocDate] != DBNull.Value)
            {
                // The date goes through ToString and then DateTime.Parse. Both use the current
                // culture, so the text produced must be readable by the same culture. A mismatch
                // could throw or swap day and month.
                doc_prefs.LastDocDate = DateTime.Parse(reader[_LastDocDate].ToString());
            }
            if (reader[_DocPrefix] != DBNull.Value)
            {
                doc_prefs.DocPrefix = reader[_DocPrefix].ToString();
            }
            if (reader[_AutoDocNum] != DBNull.Value)
            {
                // For a bit column, ToString gives "True" or "False", which bool.Parse accepts.
                // Any other stored text would make it throw.
                doc_prefs.AutoDocNum = bool.Parse(reader[_AutoDocNum].ToString());
            }
            if (reader[_AutoDocEmail] != DBNull.Value)
            {
                doc_prefs.AutoDocEmail = bool.Parse(reader[_AutoDocEmail].ToString());
            }
            if (reader[_DocEveryChange] != DBNull.Value)
            {
                doc_prefs.DocEveryChange = bool.Parse(reader[_DocEveryChange].ToString());
            }
            if (reader[_DocClientNotif] != DBNull.Value)
            {
                doc_prefs.DocClientNotif = bool.Parse(reader[_DocClientNotif].ToString());
            }
            if (reader[_DocSuperNotif] != DBNull.Value)
            {
                doc_prefs.DocSuperNotif = bool.Parse(reader[_DocSuperNotif].ToString());
            }
            if (reader[_DocNotificationEmails] != DBNull.Value)
            {
                // Kept as a single string as stored. This method does not split or check the
                // e-mail addresses.
                doc_prefs.DocNotificationEmails = reader[_DocNotificationEmails].ToString();
            }
            if (reader[_DocForm] != DBNull.Value)
            {
                // DocForm is a number choosing a form. It is parsed from text and must fit in an
                // int.
                doc_prefs.DocForm = int.Parse(reader[_DocForm].ToString());
            }
            if (reader[_DeleteFileFromFolder] != DBNull.Value)
            {
                // As with the other flags, a NULL column leaves the property at its default value.
                doc_prefs.DeleteFileFromFolder = bool.Parse(reader[_DeleteFileFromFolder].ToString());
            }
            return doc_prefs;
        }
        /// <summary>
        /// Takes a Doc_Prefs object and loads its relational data objects.
        /// </summary>
        /// <param name="doc_prefs"></param>
        /// <returns>Doc_Prefs</returns>
        private static BusinessEntities.Doc_Prefs LoadObject(BusinessEntities.Doc_Prefs doc_prefs)
        {
            // This is where related data would be attached. At present it returns the same
            // instance unchanged.
            return doc_prefs;
        }
        /// <summary>
        /// Takes a list of Doc_Prefs objects and loads its relational data objects.
        /// </summary>
        /// <param name="doc_prefss"></param>
        /// <returns>List<Doc_Prefs></returns>
        private static List<BusinessEntities.Doc_Prefs> LoadObjects(List<BusinessEntities.Doc_Prefs> doc_prefss)
        {
            // Builds a new list holding the same instances as the input, in the same order.
            List<BusinessEntities.Doc_Prefs> objects = new List<BusinessEntities.Doc_Prefs>();
            foreach (BusinessEntities.Doc_Prefs rec in doc_prefss)
            {
                objects.Add(LoadObject(rec));
            }
            return objects;
        }
        #endregion
    }
}
