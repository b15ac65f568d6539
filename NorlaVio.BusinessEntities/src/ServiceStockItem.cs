/*
 * Links a stock item to a service template by ID, with the quantity it requires. QtyRequired has
 * no initializer, so it starts at default(decimal) and formats as "0" rather than "0.0". The
 * setter accepts fractional or negative amounts as given.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for ServiceStockItem
    /// </summary>
    public class ServiceStockItem : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _ServiceTemplateID = 0;
        public int ServiceTemplateID
        {
            get { return _ServiceTemplateID; }
            set { _ServiceTemplateID = value; }
        }

        private int _StockItemID = 0;
        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        private decimal _QtyRequired;
        public decimal QtyRequired
        {
            get { return _QtyRequired; }
            set { _QtyRequired = value; }
        }

        public ServiceStockItem() { }
    }
    
    
}
