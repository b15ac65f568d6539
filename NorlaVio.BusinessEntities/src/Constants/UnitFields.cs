/*
 * Six members numbered 0 to 5 by position; IsDefault is 5.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum UnitFields
    {
        ID,
        UnitDesc,
        UnitValue,
        ReferUnit,
        ReferValue,
        IsDefault
    }
}
