/*
 * Seventeen members numbered 0 to 16 by position; CostRate and ChargeRate are 8 and 9, HoursWorked
 * is 12, and Exported is last at 16.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TimeCardFields
    {
        ID,
        EmpID,
        EmpCode,
        CardDate,
        GLCostCode,
        ActivityCode,
        Description,
        CardTime,
        CostRate,
        ChargeRate,
        JobID,
        LocationID,
        HoursWorked,
        EquipmentID,
        MaterialID,
        MaterialQty,
        Exported
    }
}
