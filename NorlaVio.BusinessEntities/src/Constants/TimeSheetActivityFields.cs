/*
 * Twenty-five members take implicit values 0 to 24 in declaration order, HoleDia last.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TimeSheetActivityFields
    {
        ID,
        TimeSheetID,
        TimeStart,
        TimeEnd,
        TotalTime,
        Cost,
        ActivityID,
        ActivityDescription,
        Site,
        EquipmentID,
        EmployeeID,
        CostCentre,
        ProjectID,
        JobID,
        DistanceStart,
        DistanceEnd,
        TotalDistance,
        /// <summary>
        /// Material1Type through Material2Qty are 17 to 20; the digits in these names are not their
        /// values.
        /// </summary>
        Material1Type,
        Material1Qty,
        Material2Type,
        Material2Qty,
        SerialType,
        SerialQty,
        SerialNum,
        HoleDia
    }
}
