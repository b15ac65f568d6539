/*
 * Two members: ID is 0 and Description is 1, by position.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SupplierTypeFields
    {
        ID,
        Description
    }
}
