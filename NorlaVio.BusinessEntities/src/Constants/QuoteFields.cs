/*
 * Fifteen members take values 0 to 14 by position; inserting one before MarginOnCOGSOnly would
 * shift its value from 14 to 15.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum QuoteFields
    {
        ID,
        QuoteNum,
        QuoteName,
        CustomerID,
        RequestedBy,
        CreatedBy,
        Supervisor,
        QuoteStatus,
        QuoteDateTime,
        QuoteValue,
        Notes,
        Comments,
        AdminPercentage,
        Margin,
        MarginOnCOGSOnly
    }
}
