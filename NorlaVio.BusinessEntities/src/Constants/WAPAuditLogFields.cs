/*
 * Three members numbered 0 to 2; ActivityType is 2, not 8 as in StockTransferFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum WAPAuditLogFields
    {
        ID,
        ActivityDate,
        ActivityType
    }
}
