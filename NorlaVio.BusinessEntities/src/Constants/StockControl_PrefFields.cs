/*
 * Nine members numbered 0 to 8 by position; MultiStockLocations, the last, is 8.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockControl_PrefFields
    {
        ID,
        TradingAs,
        PurchaseOrderLimit,
        PODefaultText,
        LastPONum,
        LastPODate,
        AutoPONum,
        NotificationEmails,
        MultiStockLocations
    }
}
