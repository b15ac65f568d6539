/*
 * Five members with implicit values 0 to 4 in declaration order.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TipFields
    {
        ID,
        Active,
        Shown,
        Title,
        Details
    }
}
