/*
 * Maps rows of the WAP_Sys table to BusinessEntities.WAP_Sys objects through static methods that
 * build SQL text from the column-name fields below and run it on a connection from DataConnection.
 * Each select opens its own connection, converts every row with ToObject, and passes the results
 * through LoadObject or LoadObjects before returning them. Filtered selects take column names from
 * enum member names and an operator string passed through CheckOperator, and send the compared
 * values as parameters. Insert writes the new identity back into the caller's object through ref,
 * while Update and Delete find the row by ID and report success as a nonzero affected-row count.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// The WAP_Sys DataAccess class.        
    /// </summary>
    public class WAP_Sys : DataAccessObject
    {

        /// <summary>
        /// Column and table names are held as strings so that the SQL text and the reader lookups
        /// in ToObject use the same spelling. Renaming a column in the database means changing it
        /// here, and in the matching parameter names used by Insert and Update.
        /// </summary>
        private static string _tableName = "WAP_Sys";
        private static string _ID = "ID";
        private static string _FrequencyMinutes = "FrequencyMinutes";
        private static string _ReceivedJobsFolder = "ReceivedJobsFolder";
        private static string _PDFArchiveFolder = "PDFArchiveFolder";
        private static string _ProcessedFormsFolder = "ProcessedFormsFolder";
        private static string _JobImportFolder = "JobImportFolder";
        private static string _StockImportFolder = "StockImportFolder";
        private static string _TimesheetImportFolder = "TimesheetImportFolder";
        private static string _JobAdjustImportFolder = "JobAdjustImportFolder";
        private static string _OtherImportFolder = "OtherImportFolder";

        /// <summary>
        /// Email columns, each read as a plain string in ToObject, so whatever the column holds
        /// passes through unchanged.
        /// </summary>
        private static string _QuoteEmails = "QuoteEmails";
        private static string _CustomerEmails = "CustomerEmails";
        private static string _EquipmentEmails = "EquipmentEmails";
        private static string _JobEmails = "JobEmails";
        private static string _EmployeeEmails = "EmployeeEmails";
        private static string _FaxEmails = "FaxEmails";
        private static string _StockEmails = "StockEmails";
        private static string _WorkshopEmails = "WorkshopEmails";
        private static string _ProjectEmails = "ProjectEmails";
        private static string _ComplianceEmails = "ComplianceEmails";
        private static string _ErrorEmails = "ErrorEmails";

        /// <summary>
        /// UpdateStatus, UpdateStatusProj and WAPEmployeeID are parsed as Int32 in ToObject, and
        /// UseExchange is parsed with Boolean.Parse, so the stored values must have matching types.
        /// </summary>
        private static string _UpdateStatus = "UpdateStatus";
        private static string _UpdateStatusProj = "UpdateStatusProj";
        private static string _WAPEmployeeID = "WAPEmployeeID";
        private static string _UseExchange = "UseExchange";

                #region Functions

                /// <summary>
                /// Gets a strong typed list of WAP_Sys objects
                /// </summary>
                /// <returns>List of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectAll()
                {
                    // Returns every row, unfiltered and in whatever order the database gives. An
                    // empty table yields an empty list, not null.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    // The connection is disposed at the end of the using block, so all rows must
                    // be read into the list before leaving it.
                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = @"SELECT * FROM " + _tableName;

                        // The query has no parameters because the table name is a fixed field and
                        // the statement has no WHERE clause.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);

                        // The connection is opened only after the command is built, right before
                        // execution.
                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        // Read returns false once the rows run out, so the loop runs zero times
                        // for an empty result.
                        while (reader.Read())
                        {
                            list.Add( ToObject(reader) );
                        }
                    }

                    // The rows pass through LoadObjects, which gives back a new list holding the
                    // same entities in the same order.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Select WAP_Sys object by ID
                /// </summary>
                /// <param name="id">WAP_Sys object ID</param>
                /// <returns>WAP_Sys object</returns>
                public static BusinessEntities.WAP_Sys SelectById(Int32 id)
                {
                    // This starts as a freshly constructed entity, so when no row matches, the ID
                    // check below works on that entity's initial ID.
                    BusinessEntities.WAP_Sys item = new BusinessEntities.WAP_Sys();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                        // Only the ID value is sent as a parameter. The table and column names
                        // were already written into the SQL text.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // The parameter name matches the @ID placeholder built from _ID in the
                        // query above.
                        AddParameter(command, "ID", id);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        // If more than one row came back, each one would overwrite item, so only
                        // the last row read is kept.
                        while (reader.Read())
                        {
                            item = ToObject(reader);
                        }
                    }

                    // A positive ID marks a row that was found. With ID 7 present, the row loads
                    // and is returned. An ID of 0 or below, or no row at all, gives null to the
                    // caller.
                    if (item.ID > 0)
                    {
                        // The single entity goes through the same LoadObject step that LoadObjects
                        // uses for lists.
                        return LoadObject(item);
                    }
                    else
                    {
                        // Callers must handle null here, unlike the list methods, which return an
                        // empty list.
                        return null;
                    }

                }

                /// <summary>
                /// Gets a strong type list of WAP_Sys objects, filtered by field and field values
                /// </summary>
                /// <param name="fieldName">WAP_Sys enum type field</param>
                /// <param name="value">Field value</param>
                /// <returns>Strong type list of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName, Object value)
                {
                    // Equality filter on one column: the enum member's name becomes the column
                    // identifier in the SQL text, so enum member names must match column names
                    // exactly.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                        // Only the value is parameterised. The column name is part of the query
                        // string itself.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // The value is passed as an object, so its runtime type decides how the
                        // parameter is typed.
                        AddParameter(command, "@value", value);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // When nothing matches, the result is an empty list.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Gets a strong type list of WAP_Sys objects, filtered by field and field values
                /// </summary>
                /// <param name="fieldName">WAP_Sys enum type field</param>
                /// <param name="operatorType">Operator Type</param>
                /// <param name="value">Field value</param>
                /// <returns>Strong type list of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName, string operatorType, Object value)
                {
                    // Same as the equality overload, except the comparison operator comes from
                    // CheckOperator(operatorType) instead of a fixed "=".
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // The single @value placeholder takes the value whichever operator was
                        // chosen.
                        AddParameter(command, "@value", value);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // Rows come back in the order the database returns them, because this overload
                    // has no ORDER BY.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Gets a strong type list of WAP_Sys objects, filtered by field and field values
                /// </summary>
                /// <param name="fieldName1">WAP_Sys field object 1</param>
                /// <param name="operatorType1">opertator type</param>
                /// <param name="value1">WAP_Sys field value 1</param>
                /// <param name="fieldName2">WAP_Sys field object 2</param>
                /// <param name="operatorType2">opertator type</param>
                /// <param name="value2">WAP_Sys field value 2</param>
                /// <returns>List of WAP_Sys</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName1, string operatorType1, Object value1, Constants.WAP_SysFields fieldName2, string operatorType2, Object value2)
                {
                    // Two conditions joined with AND. Each enum is concatenated straight into the
                    // string, which uses its member name just as ToString() does elsewhere.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

                        // Each condition has its own placeholder, @value1 and @value2, so both
                        // values are sent separately.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);

                        // The parameters are added in the same order the placeholders appear in
                        // the WHERE clause.
                        AddParameter(command, "@value1", value1);
                        AddParameter(command, "@value2", value2);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // A row must meet both conditions to be returned, so a single failing
                    // condition leaves it out.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Gets a strongly typed list of WAP_Sys objects filtered by WAP_Sys field, field value and sort by field
                /// </summary>
                /// <param name="fieldName">WAP_Sys enum type field</param>
                /// <param name="value">Field value</param>
                /// <param name="sortField">Sort field</param>
                /// <returns>Strong type list of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName, Object value, Constants.WAP_SysFields sortField)
                {
                    // Equality filter plus ORDER BY on sortField. The sort column is also taken
                    // from an enum member name, and ascending order is the database default.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // The sort column is not a parameter. It is part of the SQL text.
                        AddParameter(command, "@value", value);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // LoadObjects keeps the sorted order, because it copies the items one by one
                    // in sequence.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Gets a strong type list of WAP_Sys objects, filtered by field and field values
                /// </summary>
                /// <param name="fieldName">WAP_Sys enum type field</param>
                /// <param name="operatorType">Operator Type</param>
                /// <param name="value">Field value</param>
                /// <param name="sortField">Sort field</param>
                /// <returns>Strong type list of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName, string operatorType, Object value, Constants.WAP_SysFields sortField)
                {
                    // Combines the operator-based filter with ordering on sortField, and uses one
                    // value parameter.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // The value is bound to @value whichever operator CheckOperator returns.
                        AddParameter(command, "@value", value);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // The result keeps the ORDER BY sequence from the query.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Gets a strongly typed list of WAP_Sys objects filtered by WAP_Sys field, field value and sort by field
                /// </summary>
                /// <param name="fieldName1">WAP_Sys field object 1</param>
                /// <param name="operatorType1">opertator type</param>
                /// <param name="value1">WAP_Sys field value 1</param>
                /// <param name="fieldName2">WAP_Sys field object 2</param>
                /// <param name="operatorType2">opertator type</param>
                /// <param name="value2">WAP_Sys field value 2</param>
                /// <param name="sortField">Sort field</param>
                /// <returns>Strong type list of WAP_Sys objects</returns>
                public static List<BusinessEntities.WAP_Sys> SelectBy(Constants.WAP_SysFields fieldName1, string operatorType1, Object value1, Constants.WAP_SysFields fieldName2, string operatorType2, Object value2, Constants.WAP_SysFields sortField)
                {
                    // The fullest select: two conditions, each with its own operator and value,
                    // joined by AND and ordered by sortField.
                    List<BusinessEntities.WAP_Sys> list = new List<BusinessEntities.WAP_Sys>();

                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2 ORDER BY " + sortField.ToString();

                        // The command text already holds the CheckOperator output for both
                        // conditions before any parameters are added.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);

                        // @value1 belongs to fieldName1 and @value2 to fieldName2. Swapping the
                        // two values would compare each against the wrong column.
                        AddParameter(command, "@value1", value1);
                        AddParameter(command, "@value2", value2);

                        connection.Open();

                        IDataReader reader = command.ExecuteReader();

                        while (reader.Read())
                        {
                            list.Add(ToObject(reader));
                        }
                    }

                    // Returns matching rows in sortField order, or an empty list if none match.
                    return LoadObjects(list);
                }

                /// <summary>
                /// Insert a WAP_Sys into the database
                /// </summary>
                /// <param name="wap_sys">wap_sys object to be inserted; receives the new ID</param>
                /// <returns>Returns true if record is inserted in database, false otherwise</returns>
                public static bool Insert(ref BusinessEntities.WAP_Sys wap_sys)
                {
                    // Stays 0 unless ExecuteNonQuery runs, so any exception thrown before that
                    // leaves the method without returning.
                    int result = 0;
                    // The INSERT lists every column except ID, which the database assigns. The
                    // trailing SET @ID = SCOPE_IDENTITY() copies that new key into the output
                    // parameter within the same batch.
                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQL Query
                        string SQLQuery = @"INSERT INTO " + _tableName + " (" + _FrequencyMinutes + ", " + _ReceivedJobsFolder + ", " + _PDFArchiveFolder + ", " + _ProcessedFormsFolder + ", " + _JobImportFolder + ", " + _StockImportFolder + ", " + _TimesheetImportFolder + ", " + _JobAdjustImportFolder + ", " + _OtherImportFolder + ", " + _QuoteEmails + ", " + _CustomerEmails + ", " + _EquipmentEmails + ", " + _JobEmails + ", " + _EmployeeEmails + ", " +
                                                                         _FaxEmails + ", " + _StockEmails + ", " + _WorkshopEmails + ", " + _ProjectEmails + ", " + _ComplianceEmails + ", " + _ErrorEmails + ", " + _UpdateStatus + ", " + _UpdateStatusProj + ", " + _WAPEmployeeID + ", " + _UseExchange + ") " +
                                                          "VALUES (@FrequencyMinutes, @ReceivedJobsFolder, @PDFArchiveFolder, @ProcessedFormsFolder, @JobImportFolder, @StockImportFolder, @TimesheetImportFolder, @JobAdjustImportFolder, @OtherImportFolder, @QuoteEmails, @CustomerEmails, @EquipmentEmails, @JobEmails, @EmployeeEmails, " +
                                                                  "@FaxEmails, @StockEmails, @WorkshopEmails, @ProjectEmails, @ComplianceEmails, @ErrorEmails, @UpdateStatus, @UpdateStatusProj, @WAPEmployeeID, @UseExchange) SET @ID = SCOPE_IDENTITY();";

                        // Each named value below must match a placeholder in the VALUES list. A
                        // missing one would leave that placeholder unbound when the command runs.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);

                        // Values are read straight from the entity, so any field left unset on the
                        // caller's object is inserted with its current value.
                        AddParameter(command, "FrequencyMinutes", wap_sys.FrequencyMinutes);
                        AddParameter(command, "ReceivedJobsFolder", wap_sys.ReceivedJobsFolder);
                        AddParameter(command, "PDFArchiveFolder", wap_sys.PDFArchiveFolder);
                        AddParameter(command, "ProcessedFormsFolder", wap_sys.ProcessedFormsFolder);
                        AddParameter(command, "JobImportFolder", wap_sys.JobImportFolder);
                        AddParameter(command, "StockImportFolder", wap_sys.StockImportFolder);
                        AddParameter(command, "TimesheetImportFolder", wap_sys.TimesheetImportFolder);
                        AddParameter(command, "JobAdjustImportFolder", wap_sys.JobAdjustImportFolder);
                        AddParameter(command, "OtherImportFolder", wap_sys.OtherImportFolder);

                        AddParameter(command, "QuoteEmails", wap_sys.QuoteEmails);
                        AddParameter(command, "CustomerEmails", wap_sys.CustomerEmails);
                        AddParameter(command, "EquipmentEmails", wap_sys.EquipmentEmails);
                        AddParameter(command, "JobEmails", wap_sys.JobEmails);
                        AddParameter(command, "EmployeeEmails", wap_sys.EmployeeEmails);
                        AddParameter(command, "FaxEmails", wap_sys.FaxEmails);
                        AddParameter(command, "StockEmails", wap_sys.StockEmails);
                        AddParameter(command, "WorkshopEmails", wap_sys.WorkshopEmails);
                        AddParameter(command, "ProjectEmails", wap_sys.ProjectEmails);
                        AddParameter(command, "ComplianceEmails", wap_sys.ComplianceEmails);
                        AddParameter(command, "ErrorEmails", wap_sys.ErrorEmails);
                        AddParameter(command, "UpdateStatus", wap_sys.UpdateStatus);
                        AddParameter(command, "UpdateStatusProj", wap_sys.UpdateStatusProj);
                        AddParameter(command, "WAPEmployeeID", wap_sys.WAPEmployeeID);
                        AddParameter(command, "UseExchange", wap_sys.UseExchange);

                        // This parameter carries the generated key back out. It starts with no
                        // value and is typed Int32 with an output direction.
                        AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                        // The reference to the output parameter is taken before execution, so its
                        // Value can be read after ExecuteNonQuery fills it.
                        IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];

                        connection.Open();
                        // For a successful insert this returns the number of rows inserted, which
                        // is 1 here.
                        result = command.ExecuteNonQuery();

                        // Writes the new key into the caller's object, which is why the parameter
                        // is passed by ref. If the output came back as DBNull, this cast would
                        // throw.
                        wap_sys.ID = (Int32)idParameter.Value;
                    }

                    // Returns true when at least one row was inserted. Callers then use wap_sys.ID
                    // as the key for Update, Delete or SelectById.
                    return (result > 0);
                }

                /// <summary>
                /// Update a WAP_Sys in the database
                /// </summary>
                /// <param name="wap_sys">wap_sys object to be updated</param>
                /// <returns>Returns true if record is updated in database, false otherwise</returns>
                public static bool Update(BusinessEntities.WAP_Sys wap_sys)
                {
                    // Overwrites every non-key column of the row whose ID matches the entity. No
                    // column is left out, so unset entity fields overwrite stored values.
                    int result = 0;
                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQL Query
                        string SQLQuery = @"UPDATE " + _tableName + " SET " + _FrequencyMinutes + "=@FrequencyMinutes, " + _ReceivedJobsFolder + "=@ReceivedJobsFolder, " + _PDFArchiveFolder + "=@PDFArchiveFolder, " + _ProcessedFormsFolder + "=@ProcessedFormsFolder, " + _JobImportFolder + "=@JobImportFolder, " + _StockImportFolder + "=@StockImportFolder, " + _TimesheetImportFolder + "=@TimesheetImportFolder, " + _JobAdjustImportFolder + "=@JobAdjustImportFolder, " + _OtherImportFolder + "=@OtherImportFolder, " + _QuoteEmails + "=@QuoteEmails, " + _CustomerEmails + "=@CustomerEmails, " + _EquipmentEmails + "=@EquipmentEmails, " + _JobEmails + "=@JobEmails, " + _EmployeeEmails + "=@EmployeeEmails, " +
                                                                      _FaxEmails + "=@FaxEmails, " + _WorkshopEmails + "=@WorkshopEmails, " + _StockEmails + "=@StockEmails, " + _ProjectEmails + "=@ProjectEmails, " + _ComplianceEmails + "=@ComplianceEmails, " + _ErrorEmails + "=@ErrorEmails, " + _UpdateStatus + "=@UpdateStatus, " + _UpdateStatusProj + "=@UpdateStatusProj, " + _WAPEmployeeID + "=@WAPEmployeeID, " + _UseExchange + "=@UseExchange WHERE " + _ID + "=@ID";

                        // The SET list names StockEmails after WorkshopEmails. With named
                        // parameters, each value binds by name, so the order of the parameter list
                        // below does not matter.
                        IDbCommand command = DataConnection.Command(connection, SQLQuery);

                        // ID selects the row to change. If no row has this ID, zero rows are
                        // affected and the method returns false.
                        AddParameter(command, "ID", wap_sys.ID);
                        AddParameter(command, "FrequencyMinutes", wap_sys.FrequencyMinutes);
                        AddParameter(command, "ReceivedJobsFolder", wap_sys.ReceivedJobsFolder);
                        AddParameter(command, "PDFArchiveFolder", wap_sys.PDFArchiveFolder);
                        AddParameter(command, "ProcessedFormsFolder", wap_sys.ProcessedFormsFolder);
                        AddParameter(command, "JobImportFolder", wap_sys.JobImportFolder);
                        AddParameter(command, "StockImportFolder", wap_sys.StockImportFolder);
                        AddParameter(command, "TimesheetImportFolder", wap_sys.TimesheetImportFolder);
                        AddParameter(command, "JobAdjustImportFolder", wap_sys.JobAdjustImportFolder);
                        AddParameter(command, "OtherImportFolder", wap_sys.OtherImportFolder);

                        AddParameter(command, "QuoteEmails", wap_sys.QuoteEmails);
                        AddParameter(command, "CustomerEmails", wap_sys.CustomerEmails);
                        AddParameter(command, "EquipmentEmails", wap_sys.EquipmentEmails);
                        AddParameter(command, "JobEmails", wap_sys.JobEmails);
                        AddParameter(command, "EmployeeEmails", wap_sys.EmployeeEmails);
                        // The parameter names here must match the @ placeholders in the SET clause
                        // one for one.
                        AddParameter(command, "FaxEmails", wap_sys.FaxEmails);
                        AddParameter(command, "WorkshopEmails", wap_sys.WorkshopEmails);
                        AddParameter(command, "ProjectEmails", wap_sys.ProjectEmails);
                        AddParameter(command, "StockEmails", wap_sys.StockEmails);
                        AddParameter(command, "ComplianceEmails", wap_sys.ComplianceEmails);
                        AddParameter(command, "ErrorEmails", wap_sys.ErrorEmails);

                        AddParameter(command, "UpdateStatus", wap_sys.UpdateStatus);
                        AddParameter(command, "UpdateStatusProj", wap_sys.UpdateStatusProj);
                        AddParameter(command, "WAPEmployeeID", wap_sys.WAPEmployeeID);
                        AddParameter(command, "UseExchange", wap_sys.UseExchange);

                        connection.Open();
                        // ExecuteNonQuery returns the count of rows matched by WHERE ID = @ID, so
                        // this count is either 0 or 1.
                        result = command.ExecuteNonQuery();
                    }

                    // False means no row had the given ID. It does not mean that values were left
                    // unchanged on an existing row.
                    return (result > 0);
                }

                /// <summary>
                /// Delete a WAP_Sys from the database
                /// </summary>
                /// <param name="wap_sys">WAP_Sys object to be deleted</param>
                /// <returns>Returns true if record is deleted from database, false otherwise</returns>
                public static bool Delete(BusinessEntities.WAP_Sys wap_sys)
                {
                    // Only the entity's ID is used. Every other field on the passed object is
                    // ignored.
                    int result = 0;
                    using (IDbConnection connection = DataConnection.Connection())
                    {
                        //SQLQuery
                        string SQLQuery = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                        IDbCommand command = DataConnection.Command(connection, SQLQuery);
                        // An entity whose ID was never set, or was not saved, matches no row, so
                        // the delete returns false.
                        AddParameter(command, "ID", wap_sys.ID);

                        connection.Open();
                        // The count is 1 when the row was removed and 0 when no row had that ID.
                        result = command.ExecuteNonQuery();
                    }

                    // Callers get true only when a row was actually deleted.
                    return (result > 0);
                }
               
                
                #endregion


                #region Converters

                /// <summary>
                /// Convert an IDataReader to WAP_Sys object
                /// </summary>
                /// <param name="reader">IDataReader to be converted</param>
                /// <returns>WAP_Sys object</returns>
                private static BusinessEntities.WAP_Sys ToObject(IDataReader reader)
                {
                    // Builds one entity from the reader's current row. It reads columns by name,
                    // so the column order in SELECT * does not matter, but every named column must
                    // exist.
                    BusinessEntities.WAP_Sys wap_sys = new BusinessEntities.WAP_Sys();

                    // ID is parsed without a DBNull check, so every row must carry a key. A value
                    // of 12 becomes the string "12" and then the int 12.
                    wap_sys.ID = Int32.Parse(reader[_ID].ToString());

                    // Each nullable column is copied only when it is not DBNull. Otherwise the
                    // entity keeps whatever value it was constructed with.
                    if (reader[_FrequencyMinutes] != System.DBNull.Value)
                    {
                        // The value is converted through its string form. A stored integer 15
                        // becomes "15" and then 15, so the column must hold something that prints
                        // as a whole number.
                        wap_sys.FrequencyMinutes = Int32.Parse(reader[_FrequencyMinutes].ToString());
                    }
                    if (reader[_ReceivedJobsFolder] != System.DBNull.Value)
                    {
                        // Text columns are assigned directly from ToString, without trimming or
                        // any other change.
                        wap_sys.ReceivedJobsFolder = reader[_ReceivedJobsFolder].ToString();
                    }
                    if (reader[_PDFArchiveFolder] != System.DBNull.Value)
                    {
                        wap_sys.PDFArchiveFolder = reader[_PDFArchiveFolder].ToString();
                    }
                    if (reader[_ProcessedFormsFolder] != System.DBNull.Value)
                    {
                        wap_sys.ProcessedFormsFolder = reader[_ProcessedFormsFolder].ToString();
                    }
                    if (reader[_JobImportFolder] != System.DBNull.Value)
                    {
                        wap_sys.JobImportFolder = reader[_JobImportFolder].ToString();
                    }
                    if (reader[_StockImportFolder] != System.DBNull.Value)
                    {
                        wap_sys.StockImportFolder = reader[_StockImportFolder].ToString();
                    }
                    if (reader[_TimesheetImportFolder] != System.DBNull.Value)
                    {
                        wap_sys.TimesheetImportFolder = reader[_TimesheetImportFolder].ToString();
                    }
                    if (reader[_JobAdjustImportFolder] != System.DBNull.Value)
                    {
                        wap_sys.JobAdjustImportFolder = reader[_JobAdjustImportFolder].ToString();
                    }
                    if (reader[_OtherImportFolder] != System.DBNull.Value)
                    {
                        wap_sys.OtherImportFolder = reader[_OtherImportFolder].ToString();
                    }
                    // The email lists are copied as single strings. Any splitting into separate
                    // addresses happens outside this method.
                    if (reader[_QuoteEmails] != System.DBNull.Value)
                    {
                        wap_sys.QuoteEmails = reader[_QuoteEmails].ToString();
                    }
                    if (reader[_CustomerEmails] != System.DBNull.Value)
                    {
                        wap_sys.CustomerEmails = reader[_CustomerEmails].ToString();
                    }
                    if (reader[_EquipmentEmails] != System.DBNull.Value)
                    {
                        wap_sys.EquipmentEmails = reader[_EquipmentEmails].ToString();
                    }
                    if (reader[_JobEmails] != System.DBNull.Value)
                    {
                        wap_sys.JobEmails = reader[_JobEmails].ToString();
                    }
                    if (reader[_EmployeeEmails] != System.DBNull.Value)
                    {
                        wap_sys.EmployeeEmails = reader[_EmployeeEmails].ToString();
                    }
                    if (reader[_FaxEmails] != System.DBNull.Value)
                    {
                        wap_sys.FaxEmails = reader[_FaxEmails].ToString();
                    }
                    if (reader[_StockEmails] != System.DBNull.Value)
                    {
                        wap_sys.StockEmails = reader[_StockEmails].ToString();
                    }
                    if (reader[_WorkshopEmails] != System.DBNull.Value)
                    {
                        wap_sys.WorkshopEmails = reader[_WorkshopEmails].ToString();
                    }
                    if (reader[_ProjectEmails] != System.DBNull.Value)
                    {
                        wap_sys.ProjectEmails = reader[_ProjectEmails].ToString();
                    }
                    if (reader[_ComplianceEmails] != System.DBNull.Value)
                    {
                        wap_sys.ComplianceEmails = reader[_ComplianceEmails].ToString();
                    }
                    if (reader[_ErrorEmails] != System.DBNull.Value)
                    {
                        wap_sys.ErrorEmails = reader[_ErrorEmails].ToString();
                    }
                    if (reader[_UpdateStatus] != System.DBNull.Value)
                    {
                        // UpdateStatus, UpdateStatusProj and WAPEmployeeID use the same
                        // string-then-parse route as FrequencyMinutes, so they need whole-number
                        // values.
                        wap_sys.UpdateStatus = Int32.Parse(reader[_UpdateStatus].ToString());
                    }
                    if (reader[_UpdateStatusProj] != System.DBNull.Value)
                    {
                        wap_sys.UpdateStatusProj = Int32.Parse(reader[_UpdateStatusProj].ToString());
                    }
                    if (reader[_WAPEmployeeID] != System.DBNull.Value)
                    {
                        wap_sys.WAPEmployeeID = Int32.Parse(reader[_WAPEmployeeID].ToString());
                    }
                    if (reader[_UseExchange] != System.DBNull.Value)
                    {
                        // A boolean column value prints as "True" or "False", which Boolean.Parse
                        // accepts. A numeric text such as "1" would throw a FormatException.
                        wap_sys.UseExchange = Boolean.Parse(reader[_UseExchange].ToString());
                    }

                    // The entity comes back before LoadObject runs. Callers in this class always
                    // pass it through LoadObject or LoadObjects afterwards.
                    return wap_sys;
                }

                /// <summary>
                /// Loads a WAP_Sys object
                /// </summary>
                /// <param name="wap_sys">WAP_Sys object</param>
                /// <returns>Return the WAP_Sys object</returns>
                private static BusinessEntities.WAP_Sys LoadObject(BusinessEntities.WAP_Sys wap_sys)
                {
                    // Returns the same instance unchanged. It is the single step that both
                    // SelectById and LoadObjects apply to each loaded entity.
                    return wap_sys;
                }

                /// <summary>
                /// Loads a collection of WAP_Sys
                /// </summary>
                /// <param name="wap_sys">Collection of WAP_Sys</param>
                /// <returns>Return a strong type collection of WAP_Sys objects</returns>
                private static List<BusinessEntities.WAP_Sys> LoadObjects(List<BusinessEntities.WAP_Sys> wap_sys)
                {
                    // A new list is built, so the list the caller receives is not the one filled
                    // by the reader loop.
                    List<BusinessEntities.WAP_Sys> items = new List<BusinessEntities.WAP_Sys>();

                    // Items are visited in list order, so any ORDER BY from the query is kept.
                    foreach (BusinessEntities.WAP_Sys item in wap_sys)
                    {
                        items.Add(LoadObject(item));
                    }

                    // An empty input gives an empty list, never null.
                    return items;
                }

                #endregion
            }
}
