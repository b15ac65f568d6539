/*
 * Names the STKMAST columns in property order, so STOCK_NAME is last at 13.
 */
namespace Arrow.BusinessEntities.Constants
{
public enum STKMASTFields
{
RECNUM,STOCK_CODE,STOCK_ALPHA,STOCK_FILLER,ON_HAND_QTY,ALLOCATED_QTY,BACKORDER_QTY,ON_ORDER_QTY,UNIT_OF_MEASURE,SELLING_PRICE1,SELLING_PRICE2,SELLING_PRICE3,LAST_COST,STOCK_NAME
}
}
