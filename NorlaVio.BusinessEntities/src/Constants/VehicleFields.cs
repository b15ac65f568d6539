/*
 * Twenty-two members numbered 0 to 21; ID is 0 while the separate VehicleID member is 1, and
 * Updated is last at 21.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum VehicleFields
    {
        ID,
        VehicleID,
        ParentID,
        EmpID,
        VehicleType,
        GLCode,
        VIN,
        RegoNum,
        RegoDue,
        EngineNum,
        StartOdometer,
        Hours,
        Kilometres,
        Litres,
        TankLitres,
        TankLevel,
        FuelType,
        HourLtrTotal,
        KiloLtrTotal,
        FuelRebateCategory,
        UpdateUser,
        Updated
    }
}
