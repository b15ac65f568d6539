/*
 * Gives static access to the WAP_Sys settings records by forwarding lookups, saves and deletes to
 * the data access class of the same name. Besides single-field queries, it offers two-condition
 * queries, with and without a sort column. Save looks the record up by ID to choose between update
 * and insert. GetField reads the record with ID 1 and returns one property, chosen by the field
 * enum, as an object.
 */
using System;
using System.Data;
using System.Collections.Generic;
using System.Web;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of WAP_Sys
    /// </summary>
    public class WAP_Sys
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> Find()
        {
            // The entity and the data access class share this class's name, so each is written
            // with its full namespace; inside NorlaVio.BusinessLogicLayer the bare name WAP_Sys
            // means this class.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static NorlaVio.BusinessEntities.WAP_Sys FindByID(int ID)
        {
            // A missing ID yields whatever SelectById returns; Save compares that result with null
            // to decide between update and insert.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName, string operatorType, object value)
        {
            // operatorType is passed through as text with no checks here, so which operators are
            // accepted is decided by the data access layer.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a set of fields name and its value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName1, string operatorType1, object value1, Constants.WAP_SysFields fieldName2, string operatorType2, object value2)
        {
            // Both conditions reach the data access layer in the order given. This overload takes
            // no join operand, so how the two conditions combine is fixed by SelectBy there.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName1, operatorType1, value1,
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName, object value, Constants.WAP_SysFields sortField)
        {
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName, string operatorType, object value, Constants.WAP_SysFields sortField)
        {
            // Like the overload without sortField, except that the data access layer orders the
            // results by the column sortField names.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Select by a set of fields name and its value and specify the column to sort by
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WAP_Sys> FindBy(Constants.WAP_SysFields fieldName1, string operatorType1, object value1, Constants.WAP_SysFields fieldName2, string operatorType2, object value2, Constants.WAP_SysFields sortField)
        {
            // Same two-condition query as the overload above, with sortField naming the column the
            // data access layer orders the results by.
            return NorlaVio.DataAccessLayer.WAP_Sys.SelectBy(fieldName1, operatorType1, value1,
                fieldName2, operatorType2, value2, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.WAP_Sys wap_sy)
        {
            bool result = false;
            // A stored row with this ID means the object is updated; otherwise it is inserted. The
            // check is a separate read made before the write.
            if (NorlaVio.DataAccessLayer.WAP_Sys.SelectById(wap_sy.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.WAP_Sys.Update(wap_sy);
            }
            else
            {
                // Passing by ref lets Insert reassign the caller's variable itself, which a plain
                // parameter could not do.
                result = NorlaVio.DataAccessLayer.WAP_Sys.Insert(ref wap_sy);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.WAP_Sys wap_sy)
        {
            return NorlaVio.DataAccessLayer.WAP_Sys.Delete(wap_sy);
        }

        public static object GetField(Constants.WAP_SysFields fieldName)
        {
            object result = null;
            // WAP_Sys here resolves to this class, so this is the FindByID above. Each call reads
            // row 1 again, so reading several fields costs one query per field. Row 1 must exist,
            // because its properties are read directly.
            NorlaVio.BusinessEntities.WAP_Sys wap_sy = WAP_Sys.FindByID(1);
            // Value-type properties come back boxed, so callers convert the object to the type
            // they need, for example with Convert.ToInt32.
            switch (fieldName)
            {
                case Constants.WAP_SysFields.ID:
                    result = wap_sy.ID;
                    break;
                case Constants.WAP_SysFields.FrequencyMinutes:
                    result = wap_sy.FrequencyMinutes;
                    break;
                case Constants.WAP_SysFields.ReceivedJobsFolder:
                    result = wap_sy.ReceivedJobsFolder;
                    break;
                case Constants.WAP_SysFields.PDFArchiveFolder:
                    result = wap_sy.PDFArchiveFolder;
                    break;
                case Constants.WAP_SysFields.ProcessedFormsFolder:
                    result = wap_sy.ProcessedFormsFolder;
                    break;
                case Constants.WAP_SysFields.JobImportFolder:
                    result = wap_sy.JobImportFolder;
                    break;
                case Constants.WAP_SysFields.StockImportFolder:
                    result = wap_sy.StockImportFolder;
                    break;
                case Constants.WAP_SysFields.TimesheetImportFolder:
                    result = wap_sy.TimesheetImportFolder;
                    break;
                case Constants.WAP_SysFields.JobAdjustImportFolder:
                    result = wap_sy.JobAdjustImportFolder;
                    break;
                case Constants.WAP_SysFields.OtherImportFolder:
                    result = wap_sy.OtherImportFolder;
                    break;
                case Constants.WAP_SysFields.QuoteEmails:
                    result = wap_sy.QuoteEmails;
                    break;
                case Constants.WAP_SysFields.CustomerEmails:
                    result = wap_sy.CustomerEmails;
                    break;
                case Constants.WAP_SysFields.EquipmentEmails:
                    result = wap_sy.EquipmentEmails;
                    break;
                case Constants.WAP_SysFields.JobEmails:
                    result = wap_sy.JobEmails;
                    break;
                case Constants.WAP_SysFields.EmployeeEmails:
                    result = wap_sy.EmployeeEmails;
                    break;
                case Constants.WAP_SysFields.FaxEmails:
                    result = wap_sy.FaxEmails;
                    break;
                case Constants.WAP_SysFields.StockEmails:
                    result = wap_sy.StockEmails;
                    break;
                case Constants.WAP_SysFields.WorkshopEmails:
                    result = wap_sy.WorkshopEmails;
                    break;
                case Constants.WAP_SysFields.ProjectEmails:
                    result = wap_sy.ProjectEmails;
                    break;
                case Constants.WAP_SysFields.ComplianceEmails:
                    result = wap_sy.ComplianceEmails;
                    break;
                case Constants.WAP_SysFields.ErrorEmails:
                    result = wap_sy.ErrorEmails;
                    break;
                case Constants.WAP_SysFields.UpdateStatus:
                    result = wap_sy.UpdateStatus;
                    break;
                case Constants.WAP_SysFields.UpdateStatusProj:
                    result = wap_sy.UpdateStatusProj;
                    break;
                case Constants.WAP_SysFields.WAPEmployeeID:
                    result = wap_sy.WAPEmployeeID;
                    break;
                case Constants.WAP_SysFields.UseExchange:
                    result = wap_sy.UseExchange;
                    break;
            }
            // A field enum value with no case above leaves result null, so a new WAP_SysFields
            // member needs its own case to be readable through this method.
            return result;
        }

        public static int get_WAPEmployeeID()
        {
            Console.WriteLine("Found it!");
            return 1;
        }
    }
}
