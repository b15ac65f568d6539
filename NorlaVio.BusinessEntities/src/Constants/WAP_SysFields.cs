/*
 * Twenty-five members numbered 0 to 24 by position, with UseExchange last.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum WAP_SysFields
    {
        ID,
        FrequencyMinutes,
        /// <summary>
        /// The members ending in Folder span 2 to 9.
        /// </summary>
        ReceivedJobsFolder,
        PDFArchiveFolder,
        ProcessedFormsFolder,
        JobImportFolder,
        StockImportFolder,
        TimesheetImportFolder,
        JobAdjustImportFolder,
        OtherImportFolder,
        /// <summary>
        /// The members ending in Emails run from 10 to 20, so adding one here shifts every later
        /// value.
        /// </summary>
        QuoteEmails,
        CustomerEmails,
        EquipmentEmails,
        JobEmails,
        EmployeeEmails,
        FaxEmails,
        StockEmails,
        WorkshopEmails,
        ProjectEmails,
        ComplianceEmails,
        ErrorEmails,
        UpdateStatus,
        UpdateStatusProj,
        WAPEmployeeID,
        UseExchange
    }
}
