/*
 * Part fields with implicit values in declaration order, from ID as 0 to SerialNum as 25.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum PartFields
	{
        ID,
        PartParent,
        JobID,
        TaskID,
        GLCostCode,
        BuyPrice,
        GLSaleCode,
        OrderNum,
        Qty,
        StockItemID,
        StockSerialID,
        CourierIn,
        InConsignmentNote,
        DateOut,
        CourierOut,
        OutConsignmentNote,
		LocationID,
		LocationCode,
		VehicleID,
		Descrip,
		PartCode,
		DateOrdered,
		DateReceived,
		/// <summary>
		/// SellPrice is 23, while BuyPrice, declared earlier, is 5.
		/// </summary>
		SellPrice,
		StockLevel,
		SerialNum
	}
}
