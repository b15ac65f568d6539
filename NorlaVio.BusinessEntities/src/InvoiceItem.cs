/*
 * Carries one invoice line as get/set properties derived from BusinessEntity, holding an InvoiceID
 * int alongside stock code, quantity, description, rate, amount and flags.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class InvoiceItem : BusinessEntity
    {
        private int _ID;
        private int _InvoiceID;
        private int _StockCode;
        /// <summary>
        /// Qty and Rate are decimals, so fractional quantities such as 1.5 are kept exactly.
        /// </summary>
        private decimal _Qty;
        private string _Descrip;
        private decimal _Rate;
        /// <summary>
        /// Stored, not derived: with Qty 2 and Rate 15.50 this keeps whatever was last set until a
        /// caller sets it to 31.00 itself.
        /// </summary>
        private decimal _ItemAmount;
        /// <summary>
        /// A per-line flag only; the line holds no tax rate or tax amount of its own.
        /// </summary>
        private bool _GST;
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
        public int StockCode
        {
            get { return _StockCode; }
            set { _StockCode = value; }
        }
        public decimal Qty
        {
            get { return _Qty; }
            set { _Qty = value; }
        }
        public string Descrip
        {
            get { return _Descrip; }
            set { _Descrip = value; }
        }
        public decimal Rate
        {
            get { return _Rate; }
            set { _Rate = value; }
        }
        public decimal ItemAmount
        {
            get { return _ItemAmount; }
            set { _ItemAmount = value; }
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
