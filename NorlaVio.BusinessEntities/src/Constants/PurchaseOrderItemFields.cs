/*
 * Purchase order item fields with implicit values from ID as 0 to GLCode as 13.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum PurchaseOrderItemFields
	{
        ID,
        PurchaseOrderID,
        OrderQty,
        ProductID,
        ProductDesc,
        BarCode,
        SupplierCode,
        ItemCost,
        ItemTotal,
        NoGST,
        BuyUnits,
        /// <summary>
        /// DeliveredQty is 11, while OrderQty, declared near the top, is 2.
        /// </summary>
        DeliveredQty,
        PurchaseOrders,
        GLCode
	}
}
