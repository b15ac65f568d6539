/*
 * Holds one line of a quote: the owning quote's ID, employee and stock item IDs, a quantity, cost
 * and price, two target dates and free-text notes. QuoteID is a plain int, so the link to a Quote
 * is only by value, and nothing here checks that it matches an existing quote. The getters and
 * setters only store and return values.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for QuoteItem
    /// </summary>
    public class QuoteItem : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _QuoteID = 0;
        public int QuoteID
        {
            get { return _QuoteID; }
            set { _QuoteID = value; }
        }

        private int _EmployeeID = 0;
        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }

        private int _StockItemID = 0;
        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        /// <summary>
        /// Quantity is a decimal, so fractional amounts such as 2.5 are stored as given, and
        /// negative values are not rejected.
        /// </summary>
        private Decimal _Quantity = 0.0M;
        public Decimal Quantity
        {
            get { return _Quantity; }
            set { _Quantity = value; }
        }

        private Decimal _ItemCost = 0.0M;
        public Decimal ItemCost
        {
            get { return _ItemCost; }
            set { _ItemCost = value; }
        }

        private Decimal _ItemPrice = 0.0M;
        public Decimal ItemPrice
        {
            get { return _ItemPrice; }
            set { _ItemPrice = value; }
        }

        /// <summary>
        /// Both dates start at DateTime.MinValue, and no check keeps DateToOrderBy on or before
        /// DateRequiredBy.
        /// </summary>
        private DateTime _DateToOrderBy = DateTime.MinValue;
        public DateTime DateToOrderBy
        {
            get { return _DateToOrderBy; }
            set { _DateToOrderBy = value; }
        }

        private DateTime _DateRequiredBy = DateTime.MinValue;
        public DateTime DateRequiredBy
        {
            get { return _DateRequiredBy; }
            set { _DateRequiredBy = value; }
        }

        private String _ItemNotes = String.Empty;
        public String ItemNotes
        {
            get { return _ItemNotes; }
            set { _ItemNotes = value; }
        }

        public QuoteItem() { }
    }
    
    
}
