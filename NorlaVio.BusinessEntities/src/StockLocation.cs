/*
 * Records the quantity of one stock item held at one location, keyed by StockItemID and
 * LocationID. Qty starts at 0.0M and the setter stores any decimal, including negative amounts.
 * Nothing here prevents two instances for the same item and location pair.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for StockLocation
    /// </summary>
    public class StockLocation : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _StockItemID = 0;
        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        private int _LocationID = 0;
        public int LocationID
        {
            get { return _LocationID; }
            set { _LocationID = value; }
        }

        private Decimal _Qty = 0.0M;
        public Decimal Qty
        {
            get { return _Qty; }
            set { _Qty = value; }
        }

        public StockLocation() { }
    }
    
    
}
