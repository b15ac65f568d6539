/*
 * Fourteen members numbered 0 to 13; Litres is 10 here but 13 in VehicleFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum VehicleTransactionFields
    {
        ID,
        VehicleID,
        TransDate,
        TransType,
        GLCode,
        TransTotal,
        KeyID,
        LocationID,
        EmpID,
        BowserReading,
        Litres,
        Hours,
        Kilometres,
        Tonnes
    }
}
