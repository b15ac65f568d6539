/*
 * Holds one line of a supplier invoice: links to the invoice, a purchase order item and a stock
 * item, an integer StockCode, the delivered quantity, amount, total, a GST flag and a GLCode. No
 * arithmetic happens here, so ItemTotal is not computed from QtyDelivered and ItemAmount and must
 * be set by the caller.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class SupplierInvoiceItem : BusinessEntity
    {
        private int _ID;
        private int _InvoiceID;
        private int _POItemID;
        /// <summary>
        /// StockCode is an int here while StockItem.StockCode is a string, so moving a value
        /// between the two needs a conversion.
        /// </summary>
        private int _StockCode;
        /// <summary>
        /// QtyDelivered is a decimal, so part quantities can be recorded; ItemAmount and ItemTotal
        /// also start at 0.0M.
        /// </summary>
        private decimal _QtyDelivered = 0.0M;
        private int _StockItemID;
        private decimal _ItemAmount = 0.0M;
        private decimal _ItemTotal = 0.0M;
        /// <summary>
        /// GST starts true, so a new line is flagged for GST until set false.
        /// </summary>
        private bool _GST = true;
        private int _GLCode;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int InvoiceID
        {
            get { return _InvoiceID; }
            set { _InvoiceID = value; }
        }

        public int POItemID
        {
            get { return _POItemID; }
            set { _POItemID = value; }
        }

        public int StockCode
        {
            get { return _StockCode; }
            set { _StockCode = value; }
        }

        public decimal QtyDelivered
        {
            get { return _QtyDelivered; }
            set { _QtyDelivered = value; }
        }

        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        public decimal ItemAmount
        {
            get { return _ItemAmount; }
            set { _ItemAmount = value; }
        }

        public decimal ItemTotal
        {
            get { return _ItemTotal; }
            set { _ItemTotal = value; }
        }

        public bool GST
        {
            get { return _GST; }
            set { _GST = value; }
        }

        public int GLCode
        {
            get { return _GLCode; }
            set { _GLCode = value; }
        }
    }
}
