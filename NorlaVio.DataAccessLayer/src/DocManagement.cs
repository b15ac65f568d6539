/*
 * Reads and writes rows of the DocManagement table, turning each row into a
 * BusinessEntities.DocManagement entity and back. Every public method opens its own connection
 * from DataConnection inside a using block. It builds the SQL text from the column-name fields and
 * from the enum-typed field arguments, binds any values through AddParameter, and runs the command
 * before the connection is disposed. Readers come in two shapes: full ones select every column and
 * map rows with ToObject, while short ones list every column except Password, RFIDTag and DocBlob
 * and map rows with ToShortObject. List results pass through LoadObjects and single results
 * through LoadObject before they are returned.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Holds only static members; AddParameter and CheckOperator are inherited from
    /// DataAccessObject and used by the query builders, one to bind values and the other to supply
    /// the comparison text placed between a column and its parameter.
    /// </summary>
    public class DocManagement : DataAccessObject
    {
        /// <summary>
        /// Table and column names used to build every SQL string in this class. ToObject and
        /// ToShortObject also use them as reader column keys, so each value must match the database
        /// column exactly, and renaming one changes both the SQL and the mapping.
        /// </summary>
        private static string _tableName = "DocManagement";
        private static string _ID = "ID";
        private static string _DateIn = "DateIn";
        private static string _ReviewDate = "ReviewDate";
        private static string _FileType = "FileType";
        private static string _DocTitle = "DocTitle";
        private static string _DocType = "DocType";
        private static string _DocCategory = "DocCategory";
        private static string _DocGroup = "DocGroup";
        private static string _DocPath = "DocPath";
        private static string _Revision = "Revision";
        private static string _Supervisor = "Supervisor";
        private static string _DocUsed = "DocUsed";
        private static string _CustomerID = "CustomerID";
        private static string _EquipID = "EquipID";
        private static string _TimeSheetID = "TimeSheetID";
        private static string _PreStartID = "PreStartID";
        private static string _TrainingID = "TrainingID";
        private static string _EquipTypeID = "EquipTypeID";
        private static string _JobID = "JobID";
        private static string _JobTypeID = "JobTypeID";
        private static string _ProjectID = "ProjectID";
        private static string _PurchaseOrderID = "PurchaseOrderID";
        private static string _EmployeeID = "EmployeeID";
        private static string _StockItemID = "StockItemID";
        private static string _SupplierID = "SupplierID";
        private static string _MSDSID = "MSDSID";
        private static string _SOPID = "SOPID";
        private static string _QuoteID = "QuoteID";
        private static string _CertificationID = "CertificationID";
        private static string _ChangeDate = "ChangeDate";
        private static string _ChangedBy = "ChangedBy";
        /// <summary>
        /// Password, RFIDTag and DocBlob are read only by ToObject. The short SELECT lists leave
        /// them out, so any method that maps with ToShortObject returns entities without them.
        /// </summary>
        private static string _Password = "Password";
        private static string _RFIDTag = "RFIDTag";
        private static string _DocTags = "DocTags";
        private static string _DocBlob = "DocBlob";
        
        /// <summary>
        /// Returns every row with all columns, including DocBlob, so each entity carries its stored
        /// binary content; an empty table gives an empty list, not null.
        /// </summary>
        public static List<BusinessEntities.DocManagement> SelectAll()
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            // The connection is created per call and disposed when the block ends, so no state is
            // shared between calls; the command, the reader and the row reads all stay inside this
            // block.
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SELECT * depends on the table exposing columns named exactly as the fields
                // above, because ToObject looks each one up by name.
                string query = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                // The connection is opened only after the command has been built, right before
                // execution.
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // All rows are read and mapped while the connection is still open; the list goes
                // to LoadObjects only after the using block has disposed the connection.
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }
            return LoadObjects(docmanagements);
        }

        /// <summary>
        /// Same as SelectAll but with an explicit column list that leaves out Password, RFIDTag and
        /// DocBlob, which keeps the binary column out of the result set.
        /// </summary>
        public static List<BusinessEntities.DocManagement> SelectSome()
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // This column list and the reads in ToShortObject must stay in step: every column
                // ToShortObject reads has to appear here, or the lookup by name fails on each row.
                // Column order does not matter because every lookup is by name.
                string query =
                    "SELECT ID, DateIn, ReviewDate, FileType, DocType, DocGroup, DocTitle, DocCategory, DocPath, Revision, Supervisor, DocUsed, CustomerID, EquipID, EquipTypeID, JobID, JobTypeID, ProjectID, EmployeeID, TimeSheetID, PreStartID, TrainingID, PurchaseOrderID, StockItemID, SupplierID, MSDSID, SOPID, CertificationID, QuoteID, ChangeDate, ChangedBy, DocTags FROM " +
                    _tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToShortObject(reader));
                }
            }
            return LoadObjects(docmanagements);
        }

        /// <summary>
        /// Looks up one row by primary key with all columns. The result is null unless a row was
        /// read whose ID is above zero. If no row matches, the entity stays the freshly constructed
        /// one, and the outcome then depends on its starting ID.
        /// </summary>
        public static BusinessEntities.DocManagement SelectById(int id)
        {
            BusinessEntities.DocManagement docmanagement = new BusinessEntities.DocManagement();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);
                // The key travels as a parameter, so an id such as 42 never becomes part of the
                // SQL text.
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // If more than one row came back, each later row replaces the earlier one, so the
                // last row read is the one returned.
                while (reader.Read())
                {
                    docmanagement = ToObject(reader);
                }
            }
            // Example: id 42 with a matching row yields an entity whose ID is 42, so LoadObject's
            // result is returned. Id 999 with no row leaves the new entity as constructed.
            return docmanagement.ID > 0 ? LoadObject(docmanagement) : null;
        }

        /// <summary>
        /// Same lookup as SelectById, but through the short column list and ToShortObject, so the
        /// read sets no Password, RFIDTag or DocBlob values on the returned entity.
        /// </summary>
        public static BusinessEntities.DocManagement ShortSelectById(int id)
        {
            BusinessEntities.DocManagement docmanagement = new BusinessEntities.DocManagement();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Uses the same short column list as SelectSome plus a key filter; it must stay
                // identical to the other short lists and to what ToShortObject reads.
                string query = String.Format("SELECT ID, DateIn, ReviewDate, FileType, DocType, DocGroup, DocTitle, DocCategory, DocPath, Revision, Supervisor, DocUsed, CustomerID, EquipID, EquipTypeID, JobID, JobTypeID, ProjectID, EmployeeID, TimeSheetID, PreStartID, TrainingID, PurchaseOrderID, StockItemID, SupplierID, MSDSID, SOPID, CertificationID, QuoteID, ChangeDate, ChangedBy, DocTags FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagement = ToShortObject(reader);
                }
            }
            return docmanagement.ID > 0 ? LoadObject(docmanagement) : null;
        }

        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName, object value)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member names must therefore match column names. The value itself is
                // never placed in the SQL text; it is only bound as @value.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);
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
        /// Equality filter like SelectBy(fieldName, value), but it returns short entities. The
        /// WHERE clause may name a column that the short list leaves out, because a filter can
        /// reference any column of the table.
        /// </summary>
        public static List<BusinessEntities.DocManagement> ShortSelectBy(DocManagementFields fieldName, object value)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT ID, DateIn, ReviewDate, FileType, DocType, DocGroup, DocTitle, DocCategory, DocPath, Revision, Supervisor, DocUsed, CustomerID, EquipID, EquipTypeID, JobID, JobTypeID, ProjectID, EmployeeID, TimeSheetID, PreStartID, TrainingID, PurchaseOrderID, StockItemID, SupplierID, MSDSID, SOPID, CertificationID, QuoteID, ChangeDate, ChangedBy, DocTags FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToShortObject(reader));
                }
            }
            return LoadObjects(docmanagements);
        }

        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName, string operatorType, object value)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);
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

        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName1, string operatorType1, object value1, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Each operator string goes through CheckOperator on its own, so the two
                // conditions may use different comparisons.
                string query = "SELECT * FROM " + _tableName +
                               " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToObject(reader));
                }
            }
            return LoadObjects(docmanagements);
        }

        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Spaces are added on both sides of joinCondition, so the caller passes only the
                // word itself.
                string query = "SELECT * FROM " + _tableName +
                               " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 " + joinCondition + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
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
        /// Short-column version of the two-condition overload with a connective supplied by the
        /// caller; rows are mapped through ToShortObject, so the three omitted columns are not
        /// read.
        /// </summary>
        public static List<BusinessEntities.DocManagement> ShortSelectBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The short column list here must match SelectSome's list and ToShortObject.
                string query = "SELECT ID, DateIn, ReviewDate, FileType, DocType, DocGroup, DocTitle, DocCategory, DocPath, Revision, Supervisor, DocUsed, CustomerID, EquipID, EquipTypeID, JobID, JobTypeID, ProjectID, EmployeeID, TimeSheetID, PreStartID, TrainingID, PurchaseOrderID, StockItemID, SupplierID, MSDSID, SOPID, CertificationID, QuoteID, ChangeDate, ChangedBy, DocTags FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 " + joinCondition + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    docmanagements.Add(ToShortObject(reader));
                }
            }
            return LoadObjects(docmanagements);
        }

        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition1, DocManagementFields fieldName2, string operatorType2, object value2, string joinCondition2, DocManagementFields fieldName3, string operatorType3, object value3)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName +
                               " WHERE (" + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 " + joinCondition1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2) " + joinCondition2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, query);
                // Parameter names are tied to position: the first condition always binds @value1,
                // the second @value2 and the third @value3.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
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
        /// Equality filter with ordering. The sort column also comes from an enum member name, and
        /// no direction is appended, so SQL Server sorts ascending. For example, fieldName
        /// ProjectID, value 3 and sortField DateIn return the rows of project 3 with the earliest
        /// DateIn first.
        /// </summary>
        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName, object value, DocManagementFields sortField)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, query);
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
        /// Operator-based single filter with the same ascending ORDER BY on sortField.
        /// </summary>
        public static List<BusinessEntities.DocManagement> SelectBy(DocManagementFields fieldName, string operatorType, object value, DocManagementFields sortField)
        {
            List<BusinessEntities.DocManagement> docmanagements = new List<BusinessEntities.DocManagement>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, query);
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
        /// Adds a row from the entity and writes the generated key back into docmanagement.ID. The
        /// ID column is not in the column list, so the database assigns it. Returns true when
        /// ExecuteNonQuery reports at least one affected row.
        /// </summary>
        public static bool Insert(ref BusinessEntities.DocManagement docmanagement)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column list and the VALUES list must match in count and order; both hold 34
                // entries, from DateIn through DocBlob.
                string query = "INSERT INTO " + _tableName + " (" + _DateIn + ", " + _ReviewDate + ", " + _FileType + ", " + _DocType + ", " + _DocTitle + ", " + _DocCategory + ", " + _DocGroup + ", " + _DocPath + ", " + _Revision + ", " + _Supervisor + ", " + _DocUsed + ", " + _CustomerID + ", " + _EquipID + ", " + _EquipTypeID + ", " + _JobID + ", " + _JobTypeID + ", " + _ProjectID + ", " + _EmployeeID + ", " + _TimeSheetID + ", " + _PreStartID + ", " + _TrainingID + ", " + _PurchaseOrderID + ", " + _StockItemID + ", " + _SupplierID + ", " + _MSDSID + ", " + _SOPID + ", " + _QuoteID + ", " + _CertificationID + ", " + _ChangeDate + ", " + _ChangedBy + ", " + _Password + ", " + _RFIDTag + ", " + _DocTags + ", " + _DocBlob + ") ";
                // The INSERT and the SET run in one batch, so SCOPE_IDENTITY() returns the
                // identity created by this insert in this scope and passes it out through @ID.
                query += "VALUES (@DateIn, @ReviewDate, @FileType,  @DocType, @DocTitle, @DocCategory, @DocGroup, @DocPath, @Revision, @Supervisor, @DocUsed, @CustomerID, @EquipID, @EquipTypeID, @JobID, @JobTypeID, @ProjectID, @EmployeeID, @TimeSheetID, @PreStartID, @TrainingID, @PurchaseOrderID, @StockItemID, @SupplierID, @MSDSID, @SOPID, @QuoteID, @CertificationID, @ChangeDate, @ChangedBy, @Password, @RFIDTag, @DocTags, @DocBlob) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "DateIn", docmanagement.DateIn);
                AddParameter(command, "ReviewDate", docmanagement.ReviewDate);
                AddParameter(command, "FileType", docmanagement.FileType);
                AddParameter(command, "DocType", docmanagement.DocType);
                AddParameter(command, "DocTitle", docmanagement.DocTitle);
                AddParameter(command, "DocCategory", docmanagement.DocCategory);
                AddParameter(command, "DocGroup", docmanagement.DocGroup);
                AddParameter(command, "DocPath", docmanagement.DocPath);
                AddParameter(command, "Revision", docmanagement.Revision);
                AddParameter(command, "Supervisor", docmanagement.Supervisor);
                AddParameter(command, "DocUsed", docmanagement.DocUsed);
                AddParameter(command, "CustomerID", docmanagement.CustomerID);
                AddParameter(command, "EquipID", docmanagement.EquipID);
                AddParameter(command, "EquipTypeID", docmanagement.EquipTypeID);
                AddParameter(command, "JobID", docmanagement.JobID);
                AddParameter(command, "JobTypeID", docmanagement.JobTypeID);
                AddParameter(command, "ProjectID", docmanagement.ProjectID);
                AddParameter(command, "EmployeeID", docmanagement.EmployeeID);
                AddParameter(command, "TimeSheetID", docmanagement.TimeSheetID);
                AddParameter(command, "PreStartID", docmanagement.PreStartID);
                AddParameter(command, "TrainingID", docmanagement.TrainingID);
                AddParameter(command, "PurchaseOrderID", docmanagement.PurchaseOrderID);
                AddParameter(command, "StockItemID", docmanagement.StockItemID);
                AddParameter(command, "SupplierID", docmanagement.SupplierID);
                AddParameter(command, "MSDSID", docmanagement.MSDSID);
                AddParameter(command, "SOPID", docmanagement.SOPID);
                AddParameter(command, "QuoteID", docmanagement.QuoteID);
                AddParameter(command, "CertificationID", docmanagement.CertificationID);
                AddParameter(command, "ChangeDate", docmanagement.ChangeDate);
                AddParameter(command, "ChangedBy", docmanagement.ChangedBy);
                AddParameter(command, "Password", docmanagement.Password);
                AddParameter(command, "RFIDTag", docmanagement.RFIDTag);
                AddParameter(command, "DocTags", docmanagement.DocTags);
                // DocBlob is the only input value bound with an explicit DbType.Binary.
                AddParameter(command, "DocBlob", docmanagement.DocBlob, DbType.Binary);
                // ID is declared as an Int32 output with no input value; SET @ID =
                // SCOPE_IDENTITY() fills it when the batch runs.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the parameter is kept so its Value can be read after execution;
                // the output value is available only once ExecuteNonQuery has returned.
                IDataParameter outputId = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
                // The cast assumes the output holds an integer. For example, a new row given
                // identity 105 sets docmanagement.ID to 105, so the same object the caller passed
                // in now carries the key that later Update or Delete calls need.
                docmanagement.ID = (int)outputId.Value;
            }
            // True means the database reported at least one affected row; a database error
            // surfaces as an exception from ExecuteNonQuery instead of a false result.
            return rowAffected > 0;
        }

        /// <summary>
        /// Overwrites every stored column of the row whose ID equals docmanagement.ID with the
        /// entity's current values, including DocBlob, Password and RFIDTag. An entity filled by
        /// ToShortObject had none of those three read, so whatever its properties hold is written
        /// over the stored values. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(BusinessEntities.DocManagement docmanagement)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID appears only in the WHERE clause, never in SET, so the key itself is never
                // changed.
                string query = "UPDATE " + _tableName + " SET " + _DateIn + "=@DateIn, " + _ReviewDate + "=@ReviewDate, " + _FileType + "=@FileType, " + _DocType + "=@DocType, " + _DocTitle + "=@DocTitle, " + _DocCategory + "=@DocCategory, " + _DocGroup + "=@DocGroup, " + _DocPath + "=@DocPath, " + _Revision + "=@Revision, " + _Supervisor + "=@Supervisor, " + _DocUsed + "=@DocUsed, " + _CustomerID + "=@CustomerID, " + _EquipID + "=@EquipID, " + _EquipTypeID + "=@EquipTypeID, " + _JobID + "=@JobID, " + _JobTypeID + "=@JobTypeID, " + _ProjectID + "=@ProjectID, " + _EmployeeID + "=@EmployeeID, " + _TimeSheetID + "=@TimeSheetID, " + _PreStartID + "=@PreStartID, " + _TrainingID + "=@TrainingID, " + _PurchaseOrderID + "=@PurchaseOrderID, " + _StockItemID + "=@StockItemID, " + _SupplierID + "=@SupplierID, " + _MSDSID + "=@MSDSID, " + _SOPID + "=@SOPID, " + _QuoteID + "=@QuoteID, " + _CertificationID + "=@CertificationID, " + _ChangeDate + "=@ChangeDate, " + _Password + "=@Password, " + _RFIDTag + "=@RFIDTag, " + _DocTags + "=@DocTags, " + _DocBlob + "=@DocBlob, " + _ChangedBy + "=@ChangedBy WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "ID", docmanagement.ID);
                AddParameter(command, "DateIn", docmanagement.DateIn);
                AddParameter(command, "ReviewDate", docmanagement.ReviewDate);
                AddParameter(command, "FileType", docmanagement.FileType);
                AddParameter(command, "DocType", docmanagement.DocType);
                AddParameter(command, "DocTitle", docmanagement.DocTitle);
                AddParameter(command, "DocCategory", docmanagement.DocCategory);
                AddParameter(command, "DocGroup", docmanagement.DocGroup);
                AddParameter(command, "DocPath", docmanagement.DocPath);
                AddParameter(command, "Revision", docmanagement.Revision);
                AddParameter(command, "Supervisor", docmanagement.Supervisor);
                AddParameter(command, "DocUsed", docmanagement.DocUsed);
                AddParameter(command, "CustomerID", docmanagement.CustomerID);
                AddParameter(command, "EquipID", docmanagement.EquipID);
                AddParameter(command, "EquipTypeID", docmanagement.EquipTypeID);
                AddParameter(command, "JobID", docmanagement.JobID);
                AddParameter(command, "JobTypeID", docmanagement.JobTypeID);
                AddParameter(command, "ProjectID", docmanagement.ProjectID);
                AddParameter(command, "EmployeeID", docmanagement.EmployeeID);
                AddParameter(command, "TimeSheetID", docmanagement.TimeSheetID);
                AddParameter(command, "PreStartID", docmanagement.PreStartID);
                AddParameter(command, "TrainingID", docmanagement.TrainingID);
                AddParameter(command, "PurchaseOrderID", docmanagement.PurchaseOrderID);
                AddParameter(command, "StockItemID", docmanagement.StockItemID);
                AddParameter(command, "SupplierID", docmanagement.SupplierID);
                AddParameter(command, "MSDSID", docmanagement.MSDSID);
                AddParameter(command, "SOPID", docmanagement.SOPID);
                AddParameter(command, "QuoteID", docmanagement.QuoteID);
                AddParameter(command, "CertificationID", docmanagement.CertificationID);
                AddParameter(command, "ChangeDate", docmanagement.ChangeDate);
                AddParameter(command, "ChangedBy", docmanagement.ChangedBy);
                AddParameter(command, "Password", docmanagement.Password);
                AddParameter(command, "RFIDTag", docmanagement.RFIDTag);
                AddParameter(command, "DocTags", docmanagement.DocTags);
                AddParameter(command, "DocBlob", docmanagement.DocBlob, DbType.Binary);
                connection.Open();
                // Zero affected rows, meaning no row with that ID, gives false without an
                // exception.
                rowAffected = command.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Removes the row that matches docmanagement.ID. No other property of the entity is used.
        /// Returns true when a row was deleted and false when none had that ID.
        /// </summary>
        public static bool Delete(BusinessEntities.DocManagement docmanagement)
        {
            int rowAffected = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "ID", docmanagement.ID);
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }
            return rowAffected > 0;
        }

        /// <summary>
        /// Maps the current reader row to a new entity with every column, including Password,
        /// RFIDTag and DocBlob. It may therefore be used only on result sets that contain all of
        /// them, as SELECT * does. Each column is looked up by name, and a DBNull leaves the
        /// property at whatever the constructor set.
        /// </summary>
        private static BusinessEntities.DocManagement ToObject(IDataReader reader)
        {
            BusinessEntities.DocManagement docmanagement = new BusinessEntities.DocManagement();
            // ID is read without a DBNull check, so every row must carry a non-null ID. The value
            // is turned into text and parsed back: a key of 17 becomes "17" and then 17.
            docmanagement.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_DateIn] != DBNull.Value)
            {
                // Dates go through ToString and then DateTime.Parse, and both use the current
                // culture, so the round trip depends on the same culture formatting and parsing
                // the value.
                docmanagement.DateIn = DateTime.Parse(reader[_DateIn].ToString());
            }
            if (reader[_ReviewDate] != DBNull.Value)
            {
                docmanagement.ReviewDate = DateTime.Parse(reader[_ReviewDate].ToString());
            }
            if (reader[_FileType] != DBNull.Value)
            {
                // String columns are copied through ToString, so an empty stored string stays
                // empty, while DBNull leaves the property unset.
                docmanagement.FileType = reader[_FileType].ToString();
            }
            if (reader[_DocType] != DBNull.Value)
            {
                // Integer columns are parsed from their text form; text that is not a whole number
                // within int range makes Int32.Parse throw.
                docmanagement.DocType = Int32.Parse(reader[_DocType].ToString());
            }
            if (reader[_DocTitle] != DBNull.Value)
            {
                docmanagement.DocTitle = reader[_DocTitle].ToString();
            }
            if (reader[_DocGroup] != DBNull.Value)
            {
                docmanagement.DocGroup = Int32.Parse(reader[_DocGroup].ToString());
            }
            // DocGroup and DocCategory are read in a different order from the SELECT lists;
            // because lookups go by name, this has no effect.
            if (reader[_DocCategory] != DBNull.Value)
            {
                docmanagement.DocCategory = Int32.Parse(reader[_DocCategory].ToString());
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
                docmanagement.Supervisor = Int32.Parse(reader[_Supervisor].ToString());
            }
            if (reader[_DocUsed] != DBNull.Value)
            {
                // When the column holds a boolean, its ToString yields "True" or "False", which
                // Boolean.Parse accepts; any other text throws.
                docmanagement.DocUsed = Boolean.Parse(reader[_DocUsed].ToString());
            }
            if (reader[_CustomerID] != DBNull.Value)
            {
                docmanagement.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
            }
            if (reader[_EquipID] != DBNull.Value)
            {
                docmanagement.EquipID = Int32.Parse(reader[_EquipID].ToString());
            }
            if (reader[_EquipTypeID] != DBNull.Value)
            {
                docmanagement.EquipTypeID = Int32.Parse(reader[_EquipTypeID].ToString());
            }
            if (reader[_JobID] != DBNull.Value)
            {
                docmanagement.JobID = Int32.Parse(reader[_JobID].ToString());
            }
            if (reader[_JobTypeID] != DBNull.Value)
            {
                docmanagement.JobTypeID = Int32.Parse(reader[_JobTypeID].ToString());
            }
            if (reader[_ProjectID] != DBNull.Value)
            {
                docmanagement.ProjectID = Int32.Parse(reader[_ProjectID].ToString());
            }
            if (reader[_EmployeeID] != DBNull.Value)
            {
                docmanagement.EmployeeID = Int32.Parse(reader[_EmployeeID].ToString());
            }
            if (reader[_TimeSheetID] != DBNull.Value)
            {
                docmanagement.TimeSheetID = Int32.Parse(reader[_TimeSheetID].ToString());
            }
            if (reader[_PreStartID] != DBNull.Value)
            {
                docmanagement.PreStartID = Int32.Parse(reader[_PreStartID].ToString());
            }
            if (reader[_TrainingID] != DBNull.Value)
            {
                docmanagement.TrainingID = Int32.Parse(reader[_TrainingID].ToString());
            }
            if (reader[_PurchaseOrderID] != DBNull.Value)
            {
                docmanagement.PurchaseOrderID = Int32.Parse(reader[_PurchaseOrderID].ToString());
            }
            if (reader[_StockItemID] != DBNull.Value)
            {
                docmanagement.StockItemID = Int32.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_SupplierID] != DBNull.Value)
            {
                docmanagement.SupplierID = Int32.Parse(reader[_SupplierID].ToString());
            }
            if (reader[_MSDSID] != DBNull.Value)
            {
                docmanagement.MSDSID = Int32.Parse(reader[_MSDSID].ToString());
            }
            if (reader[_SOPID] != DBNull.Value)
            {
                docmanagement.SOPID = Int32.Parse(reader[_SOPID].ToString());
            }
            if (reader[_QuoteID] != DBNull.Value)
            {
                docmanagement.QuoteID = Int32.Parse(reader[_QuoteID].ToString());
            }
            if (reader[_CertificationID] != DBNull.Value)
            {
                docmanagement.CertificationID = Int32.Parse(reader[_CertificationID].ToString());
            }
            if (reader[_ChangeDate] != DBNull.Value)
            {
                docmanagement.ChangeDate = DateTime.Parse(reader[_ChangeDate].ToString());
            }
            if (reader[_ChangedBy] != DBNull.Value)
            {
                docmanagement.ChangedBy = Int32.Parse(reader[_ChangedBy].ToString());
            }
            if (reader[_Password] != DBNull.Value)
            {
                docmanagement.Password = reader[_Password].ToString();
            }
            if (reader[_RFIDTag] != DBNull.Value)
            {
                docmanagement.RFIDTag = reader[_RFIDTag].ToString();
            }
            if (reader[_DocTags] != DBNull.Value)
            {
                docmanagement.DocTags = reader[_DocTags].ToString();
            }
            if (reader[_DocBlob] != DBNull.Value)
            {
                // The binary column is cast directly rather than parsed, so the column must yield
                // a byte array.
                docmanagement.DocBlob = (byte[])reader[_DocBlob];
            }
            return docmanagement;
        }
        
        /// <summary>
        /// Same mapping as ToObject minus Password, RFIDTag and DocBlob, matching the short SELECT
        /// lists. Reading any of those three here would fail on every row, because they are absent
        /// from those result sets.
        /// </summary>
        private static BusinessEntities.DocManagement ToShortObject(IDataReader reader)
        {
            BusinessEntities.DocManagement docmanagement = new BusinessEntities.DocManagement();
            docmanagement.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_DateIn] != DBNull.Value)
            {
                docmanagement.DateIn = DateTime.Parse(reader[_DateIn].ToString());
            }
            if (reader[_ReviewDate] != DBNull.Value)
            {
                docmanagement.ReviewDate = DateTime.Parse(reader[_ReviewDate].ToString());
            }
            if (reader[_FileType] != DBNull.Value)
            {
                docmanagement.FileType = reader[_FileType].ToString();
            }
            if (reader[_DocType] != DBNull.Value)
            {
                docmanagement.DocType = Int32.Parse(reader[_DocType].ToString());
            }
            if (reader[_DocTitle] != DBNull.Value)
            {
                docmanagement.DocTitle = reader[_DocTitle].ToString();
            }
            if (reader[_DocGroup] != DBNull.Value)
            {
                docmanagement.DocGroup = Int32.Parse(reader[_DocGroup].ToString());
            }
            if (reader[_DocCategory] != DBNull.Value)
            {
                docmanagement.DocCategory = Int32.Parse(reader[_DocCategory].ToString());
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
                docmanagement.Supervisor = Int32.Parse(reader[_Supervisor].ToString());
            }
            if (reader[_DocUsed] != DBNull.Value)
            {
                docmanagement.DocUsed = Boolean.Parse(reader[_DocUsed].ToString());
            }
            if (reader[_CustomerID] != DBNull.Value)
            {
                docmanagement.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
            }
            if (reader[_EquipID] != DBNull.Value)
            {
                docmanagement.EquipID = Int32.Parse(reader[_EquipID].ToString());
            }
            if (reader[_EquipTypeID] != DBNull.Value)
            {
                docmanagement.EquipTypeID = Int32.Parse(reader[_EquipTypeID].ToString());
            }
            if (reader[_JobID] != DBNull.Value)
            {
                docmanagement.JobID = Int32.Parse(reader[_JobID].ToString());
            }
            if (reader[_JobTypeID] != DBNull.Value)
            {
                docmanagement.JobTypeID = Int32.Parse(reader[_JobTypeID].ToString());
            }
            if (reader[_ProjectID] != DBNull.Value)
            {
                docmanagement.ProjectID = Int32.Parse(reader[_ProjectID].ToString());
            }
            if (reader[_EmployeeID] != DBNull.Value)
            {
                docmanagement.EmployeeID = Int32.Parse(reader[_EmployeeID].ToString());
            }
            if (reader[_TimeSheetID] != DBNull.Value)
            {
                docmanagement.TimeSheetID = Int32.Parse(reader[_TimeSheetID].ToString());
            }
            if (reader[_PreStartID] != DBNull.Value)
            {
                docmanagement.PreStartID = Int32.Parse(reader[_PreStartID].ToString());
            }
            if (reader[_TrainingID] != DBNull.Value)
            {
                docmanagement.TrainingID = Int32.Parse(reader[_TrainingID].ToString());
            }
            if (reader[_PurchaseOrderID] != DBNull.Value)
            {
                docmanagement.PurchaseOrderID = Int32.Parse(reader[_PurchaseOrderID].ToString());
            }
            if (reader[_StockItemID] != DBNull.Value)
            {
                docmanagement.StockItemID = Int32.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_SupplierID] != DBNull.Value)
            {
                docmanagement.SupplierID = Int32.Parse(reader[_SupplierID].ToString());
            }
            if (reader[_MSDSID] != DBNull.Value)
            {
                docmanagement.MSDSID = Int32.Parse(reader[_MSDSID].ToString());
            }
            if (reader[_SOPID] != DBNull.Value)
            {
                docmanagement.SOPID = Int32.Parse(reader[_SOPID].ToString());
            }
            if (reader[_QuoteID] != DBNull.Value)
            {
                docmanagement.QuoteID = Int32.Parse(reader[_QuoteID].ToString());
            }
            if (reader[_CertificationID] != DBNull.Value)
            {
                docmanagement.CertificationID = Int32.Parse(reader[_CertificationID].ToString());
            }
            if (reader[_ChangeDate] != DBNull.Value)
            {
                docmanagement.ChangeDate = DateTime.Parse(reader[_ChangeDate].ToString());
            }
            if (reader[_ChangedBy] != DBNull.Value)
            {
                docmanagement.ChangedBy = Int32.Parse(reader[_ChangedBy].ToString());
            }
            // DocTags is the last column both mappers share; ToObject goes on past this point to
            // read the three columns left out here.
            if (reader[_DocTags] != DBNull.Value)
            {
                docmanagement.DocTags = reader[_DocTags].ToString();
            }
            return docmanagement;
        }

        /// <summary>
        /// Returns the entity it is given unchanged. Every single-row and list result passes
        /// through it, so anything it does reaches the results of every reader.
        /// </summary>
        private static BusinessEntities.DocManagement LoadObject(BusinessEntities.DocManagement docmanagement)
        {
            return docmanagement;
        }

        /// <summary>
        /// Builds a new list holding LoadObject's result for each entry, in the same order. An
        /// empty input gives an empty list, and the caller's list is left as it was.
        /// </summary>
        private static List<BusinessEntities.DocManagement> LoadObjects(List<BusinessEntities.DocManagement> docmanagements)
        {
            List<BusinessEntities.DocManagement> aDocManagement = new List<BusinessEntities.DocManagement>();
            foreach (BusinessEntities.DocManagement docmanagement in docmanagements)
            {
                aDocManagement.Add(LoadObject(docmanagement));
            }
            return aDocManagement;
        }

    }
}
