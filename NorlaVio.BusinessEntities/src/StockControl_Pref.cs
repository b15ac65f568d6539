/*
 * Holds stock-control settings: a TradingAs name, a purchase order limit, default PO text, the
 * last PO number and date, switches for automatic PO numbering and multiple stock locations, and
 * notification e-mails. Unlike Quote_Pref, two switches here start true and the limit starts at a
 * large non-zero value, so a fresh instance does not start with these off.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for StockControl_Pref
    /// </summary>
    public class StockControl_Pref : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _TradingAs = String.Empty;
        public String TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }

        /// <summary>
        /// 9999999.00M keeps two decimal places of scale and formats as "9999999.00". It is only
        /// the starting value; the setter replaces it with whatever is assigned, including zero.
        /// </summary>
        private decimal _PurchaseOrderLimit = 9999999.00M;
        public decimal PurchaseOrderLimit
        {
            get { return _PurchaseOrderLimit; }
            set { _PurchaseOrderLimit = value; }
        }

        private String _PODefaultText = String.Empty;
        public String PODefaultText
        {
            get { return _PODefaultText; }
            set { _PODefaultText = value; }
        }

        private String _LastPONum = String.Empty;
        public String LastPONum
        {
            get { return _LastPONum; }
            set { _LastPONum = value; }
        }

        /// <summary>
        /// Convert.ToDateTime(null) returns DateTime.MinValue, the same starting value as the other
        /// dates in these entities.
        /// </summary>
        private DateTime _LastPODate = Convert.ToDateTime(null);
        public DateTime LastPODate
        {
            get { return _LastPODate; }
            set { _LastPODate = value; }
        }

        private bool _AutoPONum = true;
        public bool AutoPONum
        {
            get { return _AutoPONum; }
            set { _AutoPONum = value; }
        }

        private String _NotificationEmails = String.Empty;
        public String NotificationEmails
        {
            get { return _NotificationEmails; }
            set { _NotificationEmails = value; }
        }

        private bool _MultiStockLocations = true;
        public bool MultiStockLocations
        {
            get { return _MultiStockLocations; }
            set { _MultiStockLocations = value; }
        }

        public StockControl_Pref() { }
    }
    
    
}
