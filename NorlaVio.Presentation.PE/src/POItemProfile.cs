/*
 * Pairs a purchase order item with the unit it is bought in and the stock item it refers to, for
 * PurchaseOrderProfile's item list.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class POItemProfile
    {
        public int ID
        {
            get;
            set;
        }
        public PurchaseOrderItem PurchaseOrderItem
        {
            get;
            set; 
        }

        public Unit BuyUnits
        {
            get;
            set;
        }

        public StockItem StockItem
        {
            get;
            set;
        }
    }
}
