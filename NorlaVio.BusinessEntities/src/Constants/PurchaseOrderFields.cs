/*
 * Purchase order fields with implicit values in declaration order, from ID as 0 to ApprovedBy as
 * 17.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum PurchaseOrderFields
	{
        ID,
        PONumber,
        OrderDate,
        OrderTotal,
        OrderGST,
        DeliveryDate,
        SupplierID,
        PaymentTerms,
        FreightCost,
        FreightBy,
        /// <summary>
        /// POCompleted is 10, while Approved and ApprovedBy come last at 16 and 17.
        /// </summary>
        POCompleted,
        Printed,
        ProjectID,
        JobID,
        EquipmentID,
        CustomerID,
        Approved,
        ApprovedBy
	}
}
