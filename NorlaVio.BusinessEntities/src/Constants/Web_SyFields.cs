/*
 * Twelve members numbered 0 to 11; AutoUpdateStock is 4 and the separate AutoStockUpdate is 9.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum Web_SyFields
    {
        ID,
        AutoUpdateAccounts,
        AutoUpdateOrders,
        AutoUpdateProducts,
        AutoUpdateStock,
        UpdateFrequency,
        UpdateInterval,
        ConfirmEmailText,
        ConfirmReadyText,
        AutoStockUpdate,
        AutoPriceUpdate,
        UpdateTime
    }
}
