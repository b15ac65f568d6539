/*
 * Enumerates product record fields as implicit int values in declaration order, from ID as 0 to
 * LinkQty as 58.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProductFields
	{
        ID,
        ProductDesc,
        PrintDesc,
        BarCode,
        SupplierID,
        SupplierCode,
        DeptID,
        GroupID,
        AreaID,
        CategoryID,
        Active,
        TrackStock,
        Extras,
        /// <summary>
        /// RRPPrice is 13, and the price members through WebPrice follow consecutively up to 20.
        /// </summary>
        RRPPrice,
        SellPrice,
        Price4,
        Price5,
        Price6,
        DiscountPrice,
        SpecialPrice,
        WebPrice,
        OnSpecial,
        AverageSellprice,
        NoGST,
        /// <summary>
        /// OnHandQty is 24, and the quantity and reorder members run consecutively to AutoReOrder
        /// at 28.
        /// </summary>
        OnHandQty,
        OnOrderQty,
        ReOrderQty,
        ReOrderLevel,
        AutoReOrder,
        ProductCost,
        LastCost,
        AverageCost,
        TotalPurchased,
        LastPurchased,
        LastSold,
        TotalSold,
        Comments,
        ProductImage,
        SellUnit,
        BuyUnit,
        SellBuyUnits,
        LocationRow,
        LocationBin,
        LocationBay,
        WineID,
        ExciseID,
        AutoAdjustPrice,
        AdjustPercentage,
        NotSoldByWeight,
        FullDesc,
        CountDown,
        CountDownNum,
        DisplayOnWeb,
        /// <summary>
        /// WebID is 53 here, while ProductCategoryFields gives its own WebID the value 2.
        /// </summary>
        WebID,
        UpdateToWeb,
        TillID,
        Wholesaled,
        LinkedProductID,
        LinkQty
	}
}
