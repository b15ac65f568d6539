/*
 * Four members take values 0 through 3 by position; QtyRequired is 3.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum ServiceStockItemFields
    {
        ID,
        ServiceTemplateID,
        StockItemID,
        QtyRequired
    }
}
