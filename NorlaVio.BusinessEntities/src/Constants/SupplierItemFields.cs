/*
 * Four members with implicit values 0 to 3 in declaration order.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SupplierItemFields
    {
        ID,
        SupplierID,
        StockItemID,
        SupplierStockCode
    }
}
