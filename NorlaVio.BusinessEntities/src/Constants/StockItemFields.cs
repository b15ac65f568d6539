/*
 * Seventy-three members take implicit int values from 0 in declaration order, ending with
 * UseByDate at 72; any insertion, removal or reordering changes the value of every later member.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockItemFields
    {
        ID,
        ItemNum,
        ParentID,
        Description,
        StockLocation,
        IsActive,
        IncomeAccount,
        AssetAccount,
        COGSAccount,
        UOM,
        SupplierID,
        SupplierItemCode,
        StockCode,
        PrintDesc,
        Brand,
        Model,
        Size,
        TrackStock,
        Tax,
        Extras,
        BarCode,
        DeptID,
        GroupID,
        AreaID,
        CategoryID,
        TypeID,
        RRPPrice,
        SellPrice,
        /// <summary>
        /// Price4, Price5 and Price6 are 28, 29 and 30; the digit in each name is not its value.
        /// </summary>
        Price4,
        Price5,
        Price6,
        DiscountPrice,
        SpecialPrice,
        WebPrice,
        OnSpecial,
        AverageSellprice,
        /// <summary>
        /// The quantity members OnHandQty through ReOrderLevel run from 36 to 40.
        /// </summary>
        OnHandQty,
        OnOrderQty,
        ReservedQty,
        ReOrderQty,
        ReOrderLevel,
        LeadTime,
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
        AutoAdjustPrice,
        AdjustPercentage,
        SoldByWeight,
        FullDesc,
        CountDown,
        CountDownNum,
        DisplayOnWeb,
        WebID,
        UpdateToWeb,
        LinkedProductID,
        LinkQty,
        AdjustPrice,
        ItemType,
        AlternativeItem,
        /// <summary>
        /// UseByDate, the final member, is 72.
        /// </summary>
        UseByDate

    }
}
