/*
 * Three members implicitly numbered 0, 1 and 2 in declaration order.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TransactionTypeFields
    {
        ID,
        TransactionTypeGroup,
        TransactionTypeDescrip
    }
}
