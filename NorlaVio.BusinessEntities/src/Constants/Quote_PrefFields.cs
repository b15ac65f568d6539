/*
 * Fifteen members numbered 0 to 14 by position; MarginOnCOGSOnly is 14 here, the same value it has
 * in QuoteFields, though the two enum types stay distinct.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum Quote_PrefFields
    {
        ID,
        Organisation,
        LastQuoteNum,
        LastQuoteDate,
        QuotePrefix,
        AutoQuoteNum,
        AutoQuoteEmail,
        QuoteEveryChange,
        QuoteCustNotif,
        QuoteSuperNotif,
        QuoteNotificationEmails,
        QuoteForm,
        DefaultAdminPercentage,
        DefaultMarginPercentage,
        MarginOnCOGSOnly
    }
}
