/*
 * Names the LOCMAST columns in property order; ON_HAND_QTY is 6 here, not 4.
 */
namespace Arrow.BusinessEntities.Constants
{
public enum LOCMASTFields
{
RECNUM,STOCK_CODE,STOCK_LOCATION,STOCK_ALPHA,STOCK_FILLER,STOCK_NAME_2,ON_HAND_QTY,ALLOCATED_QTY,BACKORDER_QTY,ON_ORDER_QTY,SELLING_PRICE1,SELLING_PRICE2,SELLING_PRICE3,LAST_COST
}
}
