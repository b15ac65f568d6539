/*
 * Loads one purchase order item together with its buy unit and stock item. When the item is not
 * found, an empty profile is returned.
 */
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class POItemProfile
    {
        public static PE.POItemProfile FindByID(int nID)
        {
            PE.POItemProfile pesPOItem = new PE.POItemProfile();

            PurchaseOrderItem pe = BusinessLogicLayer.PurchaseOrderItems.FindByID(nID);
            if (pe != null)
            {
                pesPOItem.PurchaseOrderItem = pe;

                // BuyUnits and ProductID act as the keys into the unit and stock item lookups.
                // Their results are stored as returned.
                BusinessEntities.Unit unit = BusinessLogicLayer.Units.FindByID(pe.BuyUnits);
                pesPOItem.BuyUnits = unit;

                BusinessEntities.StockItem stock = BusinessLogicLayer.StockItems.FindByID(pe.ProductID);
                pesPOItem.StockItem = stock;
            }

            return pesPOItem;
        }
    }
}
