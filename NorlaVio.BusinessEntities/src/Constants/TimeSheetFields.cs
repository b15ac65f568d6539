/*
 * Twenty-eight members numbered 0 to 27; a shared name can differ in value between enums, such as
 * HoursWorked, which is 6 here and 12 in TimeCardFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TimeSheetFields
    {
        ID,
        TimeSheetNum,
        EmployeeID,
        FormDate,
        JobID,
        JobLocation,
        HoursWorked,
        Cost,
        EquipmentUsedID,
        Description,
        MaterialID,
        MaterialQty,
        ProjectID,
        UnitOfMeasure,
        LinkToEquipHistory,
        Exported,
        /// <summary>
        /// GPSLong comes before GPSLat, giving 16 and 17.
        /// </summary>
        GPSLong,
        GPSLat,
        SiteID,
        ShiftID,
        SupervisorID,
        EmpCode,
        CardTime,
        GLCostCode,
        ActivityCode,
        CostRate,
        ChargeRate,
        Comments
    }
}
