/*
 * Reads and writes rows of the DocManagement table as DocManagementExpress entities through static
 * methods, each of which opens its own connection from DataConnection, builds SQL text from the
 * table and column name fields, binds values with AddParameter, and disposes the connection when
 * its using block ends. Every read turns each row into an entity with ToObject and then passes the
 * results through LoadObjects or LoadObject before returning. Insert, Update and Delete return
 * true when ExecuteNonQuery reports at least one affected row. Insert writes the new identity back
 * into the entity, and Update and Delete locate their row by that ID.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the DocManagement table; the entity type shares the class name, so the
    /// entity is always written fully qualified as BusinessEntities.DocManagementExpress.
    /// </summary>
    public class DocManagementExpress : DataAccessObject
    {
        /// <summary>
        /// Table name concatenated into every statement below.
        /// </summary>
        static string _tableName = "DocManagement";

        /// <summary>
        /// Column names used both to build SQL text and to index the reader in ToObject, so each
        /// must match the real column name exactly.
        /// </summary>
        static string _ID = "ID";
        static string _DateIn = "DateIn";
        static string _FileType = "FileType";
        static string _DocType = "DocType";
        static string _DocCategory = "DocCategory";
        static string _DocPath = "DocPath";
        static string _Revision = "Revision";
        static string _Supervisor = "Supervisor";
        static string _DocUsed = "DocUsed";
        static string _CustomerID = "CustomerID";
        static string _EquipID = "EquipID";
        static string _EquipTypeID = "EquipTypeID";
        static string _JobID = "JobID";
        static string _JobTypeID = "JobTypeID";
        static string _ChangeDate = "ChangeDate";
        static string _ChangedBy = "ChangedBy";

        /// <summary>
        /// Returns every row of the table with no ORDER BY, so the list follows whatever order the
        /// database hands back; an empty table gives an empty list, not null.
        /// </summary>
        public static List<BusinessEntities.DocManagementExpress> SelectAll()
        {
            List<BusinessEntities.DocManagementExpress> docmanagements = new List<BusinessEntities.DocManagementExpress>();

            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                // SELECT * is safe for ToObject because it looks columns up by name rather than by
                // position.
                string commandText = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, commandText);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }

            return LoadObjects(docmanagements);
        }

        /// <summary>
        /// Returns the row whose ID equals id, or null when no row qualifies.
        /// </summary>
        public static BusinessEntities.DocManagementExpress SelectById(int id)
        {
            // Starts from a freshly constructed entity so the ID check below has something to test
            // when the reader yields no rows.
            BusinessEntities.DocManagementExpress docmanagement = new BusinessEntities.DocManagementExpress();
            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID",
                    _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, commandText);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // ID is the key in the WHERE clause, so at most one row is expected; if several
                // came back, the last one read would win.
                while (reader.Read())
                {
                    docmanagement  = ToObject(reader);
                }
            }

            // A found row keeps its stored ID, while no row leaves the constructed entity's ID, so
            // only an ID above zero counts as a hit; for example, asking for 42 with no such row
            // returns null.
            if (docmanagement.ID > 0)
            {
                return LoadObject(docmanagement);
            }

            return null;
        }

        public static List<BusinessEntities.DocManagementExpress>
            SelectBy(BusinessEntities.Constants.DocManagementFields fieldName, object value)
        {
            List<BusinessEntities.DocManagementExpress> docmanagements = new List<BusinessEntities.DocManagementExpress>();

            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                // Only the column name is spliced into the text; the compared value always travels
                // as the @value parameter.
                string commandText = "SELECT * FROM " + _tableName + " WHERE "
                    + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }

            return LoadObjects(docmanagements);
        }

        public static List<BusinessEntities.DocManagementExpress>
             SelectBy(BusinessEntities.Constants.DocManagementFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.DocManagementExpress> docmanagements = new List<BusinessEntities.DocManagementExpress>();

            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                // The operator text sits between the column name and the parameter, so
                // CheckOperator's result must be a valid SQL comparison for the statement to
                // parse.
                string commandText = "SELECT * FROM " + _tableName + " WHERE "
                    + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }

            return LoadObjects(docmanagements);
        }
        /// <summary>
        /// Equality filter whose results are sorted ascending by sortField, since no direction is
        /// given; the sort column also comes from the enum member's name.
        /// </summary>
        public static List<BusinessEntities.DocManagementExpress>
            SelectBy(BusinessEntities.Constants.DocManagementFields fieldName, object value,
                                    BusinessEntities.Constants.DocManagementFields sortField)
        {
            List<BusinessEntities.DocManagementExpress> docmanagements = new List<BusinessEntities.DocManagementExpress>();

            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE "
                    + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString(); ;
                IDbCommand command = DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }

            return LoadObjects(docmanagements);
        }
         
        /// <summary>
        /// Combines the operator filter with ORDER BY sortField, joining the parts in the same
        /// order as the two overloads above.
        /// </summary>
        public static List<BusinessEntities.DocManagementExpress>
            SelectBy(BusinessEntities.Constants.DocManagementFields fieldName, string operatorType,
                                            object value, BusinessEntities.Constants.DocManagementFields sortField)
        {
            List<BusinessEntities.DocManagementExpress> docmanagements = new List<BusinessEntities.DocManagementExpress>();

            using (IDbConnection connection = DataConnection.Connection(  ))
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE "
                    + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandText);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }

            return LoadObjects(docmanagements);
        }


        /// <summary>
        /// Inserts a new row from every entity field except ID and stores the identity the database
        /// assigns into the entity's ID; returns true when the INSERT affected a row.
        /// </summary>
        public static bool Insert(ref BusinessEntities.DocManagementExpress docmanagement)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must stay in the same order. The trailing
                // SET @ID = SCOPE_IDENTITY() captures the identity created by this INSERT in this
                // scope, in SQL Server.
                string commandText = "INSERT INTO " + _tableName + " ("
                                       + _DateIn + ", "
                                       + _FileType + ", "
                                       + _DocType + ", "
                                       + _DocCategory + ", "
                                       + _DocPath + ", "
                                       + _Revision + ", "
                                       + _Supervisor + ", "
                                       + _DocUsed + ", "
                                       + _CustomerID + ", "
                                       + _EquipID + ", "
                                       + _EquipTypeID + ", "
                                       + _JobID + ", "
                                       + _JobTypeID + ", "
                                       + _ChangeDate + ", "
                                       + _ChangedBy
                                      + ") VALUES (@DateIn, @FileType,  @DocType, @DocCategory, @DocPath, @Revision, @Supervisor, @DocUsed, @CustomerID, @EquipID, @EquipTypeID, @JobID, @JobTypeID, @ChangeDate, @ChangedBy) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, "DateIn", docmanagement.DateIn);
                AddParameter(command, "FileType", docmanagement.FileType);
                AddParameter(command, "DocType", docmanagement.DocType);
                AddParameter(command, "DocCategory", docmanagement.DocCategory);
                AddParameter(command, "DocPath", docmanagement.DocPath);
                AddParameter(command, "Revision", docmanagement.Revision);
                AddParameter(command, "Supervisor", docmanagement.Supervisor);
                AddParameter(command, "DocUsed", docmanagement.DocUsed);
                AddParameter(command, "CustomerID", docmanagement.CustomerID);
                AddParameter(command, "EquipID", docmanagement.EquipID);
                AddParameter(command, "EquipTypeID", docmanagement.EquipTypeID);
                AddParameter(command, "JobID", docmanagement.JobID);
                AddParameter(command, "JobTypeID", docmanagement.JobTypeID);
                AddParameter(command, "ChangeDate", docmanagement.ChangeDate);
                AddParameter(command, "ChangedBy", docmanagement.ChangedBy);
                // The ID parameter is output-only and typed Int32, so the database fills it rather
                // than the caller.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is kept in a local so its Value can be read after execution; the
                // output value is only available once ExecuteNonQuery has run.
                IDataParameter IDParamater = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                // The count reflects the INSERT's affected rows; the SET statement adds nothing to
                // it.
                result = command.ExecuteNonQuery();
                // The cast expects an integer in the output parameter; it runs inside the using
                // block, while the command's parameters still hold the result.
                docmanagement.ID = (int)IDParamater.Value;
            }
            return result > 0;
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches the entity's ID with the
        /// entity's current values; returns false when no row has that ID.
        /// </summary>
        public static bool Update(BusinessEntities.DocManagementExpress docmanagement)
        {

            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Each column is assigned from a same-named parameter, and only ID appears in the
                // WHERE clause, so every field is written even if it did not change.
                string commandText = "UPDATE " + _tableName + " SET " 
                    + _DateIn + "=@DateIn, "
                     + _FileType + "=@FileType, "
                     + _DocType + "=@DocType, "
                     + _DocCategory + "=@DocCategory, "
                     + _DocPath + "=@DocPath, "
                     + _Revision + "=@Revision, "
                     + _Supervisor + "=@Supervisor, "
                     + _DocUsed + "=@DocUsed, "
                     + _CustomerID + "=@CustomerID, "
                     + _EquipID + "=@EquipID, "
                     + _EquipTypeID + "=@EquipTypeID, "
                     + _JobID + "=@JobID, "
                     + _JobTypeID + "=@JobTypeID, "
                     + _ChangeDate + "=@ChangeDate, "
                     + _ChangedBy + "=@ChangedBy WHERE "
                    + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection,commandText);

                // The ID parameter supplies the WHERE key; the remaining parameters match the SET
                // list one for one.
                AddParameter(command, "ID", docmanagement.ID);
                AddParameter(command, "DateIn", docmanagement.DateIn);
                AddParameter(command, "FileType", docmanagement.FileType);
                AddParameter(command, "DocType", docmanagement.DocType);
                AddParameter(command, "DocCategory", docmanagement.DocCategory);
                AddParameter(command, "DocPath", docmanagement.DocPath);
                AddParameter(command, "Revision", docmanagement.Revision);
                AddParameter(command, "Supervisor", docmanagement.Supervisor);
                AddParameter(command, "DocUsed", docmanagement.DocUsed);
                AddParameter(command, "CustomerID", docmanagement.CustomerID);
                AddParameter(command, "EquipID", docmanagement.EquipID);
                AddParameter(command, "EquipTypeID", docmanagement.EquipTypeID);
                AddParameter(command, "JobID", docmanagement.JobID);
                AddParameter(command, "JobTypeID", docmanagement.JobTypeID);
                AddParameter(command, "ChangeDate", docmanagement.ChangeDate);
                AddParameter(command, "ChangedBy", docmanagement.ChangedBy);

                connection.Open();
                result = command.ExecuteNonQuery();

            }
            return result > 0;
        }

        /// <summary>
        /// Removes the row matching the entity's ID; no other field is consulted. Returns false if
        /// no such row exists, for example when called twice for the same entity.
        /// </summary>
        public static bool Delete(BusinessEntities.DocManagementExpress docmanagement)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID",
                    _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection,commandText);
                AddParameter(command, "ID", docmanagement.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Builds an entity from the reader's current row by converting each column through its
        /// string form; it must be called only after Read has returned true.
        /// </summary>
        private static BusinessEntities.DocManagementExpress ToObject(IDataReader reader)
        {
            BusinessEntities.DocManagementExpress docmanagement = new BusinessEntities.DocManagementExpress();

            // ID is parsed without a DBNull check, because the key column is expected to hold a
            // value; DBNull's string is empty, which int.Parse rejects.
            docmanagement.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is copied only when it is not DBNull, so a database NULL leaves
            // the property at whatever value the new entity was constructed with.
            if (reader[_DateIn] != DBNull.Value)
            {
                // Dates round-trip through ToString and DateTime.Parse, which both use the current
                // culture's format.
                docmanagement.DateIn = DateTime.Parse(reader[_DateIn].ToString());
            }
            if (reader[_FileType] != DBNull.Value)
            {
                docmanagement.FileType = reader[_FileType].ToString();
            }
            if (reader[_DocType] != DBNull.Value)
            {
                docmanagement.DocType = int.Parse(reader[_DocType].ToString());
            }
            if (reader[_DocCategory] != DBNull.Value)
            {
                docmanagement.DocCategory = int.Parse(reader[_DocCategory].ToString());
            }
            if (reader[_DocPath] != DBNull.Value)
            {
                docmanagement.DocPath = reader[_DocPath].ToString();
            }
            if (reader[_Revision] != DBNull.Value)
            {
                docmanagement.Revision = reader[_Revision].ToString();
            }
            if (reader[_Supervisor] != DBNull.Value)
            {
                docmanagement.Supervisor = int.Parse(reader[_Supervisor].ToString());
            }
            if (reader[_DocUsed] != DBNull.Value)
            {
                // A bit column reads back as "True" or "False", which bool.Parse accepts.
                docmanagement.DocUsed = bool.Parse(reader[_DocUsed].ToString());
            }
            if (reader[_CustomerID] != DBNull.Value)
            {
                docmanagement.CustomerID = int.Parse(reader[_CustomerID].ToString());
            }
            if (reader[_EquipID] != DBNull.Value)
            {
                docmanagement.EquipID = int.Parse(reader[_EquipID].ToString());
            }
            if (reader[_EquipTypeID] != DBNull.Value)
            {
                docmanagement.EquipTypeID = int.Parse(reader[_EquipTypeID].ToString());
            }
            if (reader[_JobID] != DBNull.Value)
            {
                docmanagement.JobID = int.Parse(reader[_JobID].ToString());
            }
            if (reader[_JobTypeID] != DBNull.Value)
            {
                docmanagement.JobTypeID = int.Parse(reader[_JobTypeID].ToString());
            }
            if (reader[_ChangeDate] != DBNull.Value)
            {
                docmanagement.ChangeDate = DateTime.Parse(reader[_ChangeDate].ToString());
            }
            if (reader[_ChangedBy] != DBNull.Value)
            {
                docmanagement.ChangedBy = int.Parse(reader[_ChangedBy].ToString());
            }
            return docmanagement;
        }

        /// <summary>
        /// Returns the entity it is given, unchanged; every read funnels its results through here
        /// before returning.
        /// </summary>
        private static BusinessEntities.DocManagementExpress LoadObject(BusinessEntities.DocManagementExpress docmanagement)
        {
            return docmanagement;
        }
        /// <summary>
        /// Copies the entities into a new list in the same order, passing each through LoadObject;
        /// the same instances are returned, not copies.
        /// </summary>
        private static List<BusinessEntities.DocManagementExpress> LoadObjects(List<BusinessEntities.DocManagementExpress> docmanagements)
        {
            List<BusinessEntities.DocManagementExpress> docmanagementItemList = new List<BusinessEntities.DocManagementExpress>();
            foreach (BusinessEntities.DocManagementExpress docmanagement in docmanagements)
            {
                docmanagementItemList.Add(LoadObject(docmanagement));
            }
            return docmanagementItemList;
        }
    }
}
