/*
 * Holds invoicing settings in one object: trading name, last invoice number and date, limit,
 * default note and account, tax switch and rate, credit-hold options and printed texts. It derives
 * from BusinessEntity, and every property is a plain get/set over a private field, so nothing is
 * computed or checked when a value is set.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class Invoice_Pref : BusinessEntity
    {
        private int _ID;
        private string _TradingAs;
        /// <summary>
        /// An int counter, while InvoiceHeader.InvoiceNum is text; nothing here advances it, so it
        /// changes only when set.
        /// </summary>
        private int _LastInvoiceNum;
        private decimal _InvoiceLimit;
        private string _DefaultInvNote;
        /// <summary>
        /// Starts at DateTime.MinValue until set, since the field has no initializer.
        /// </summary>
        private System.DateTime _LastInvoiceDate;
        private int _DefaultGLAccount;
        /// <summary>
        /// Tax and TaxRate are separate: turning Tax off leaves TaxRate as it was, and this class
        /// does not fix the rate's scale, so 10 and 0.10 are both stored as given.
        /// </summary>
        private bool _Tax;
        private decimal _TaxRate;
        private bool _ExportedAsPaid;
        private bool _CancelCreditHold;
        private bool _AllowOpenCreditOverride;
        /// <summary>
        /// Both printed texts start null, not empty.
        /// </summary>
        private string _InvoiceDisclaimer;
        private string _ReceiptMessage;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }
        public int LastInvoiceNum
        {
            get { return _LastInvoiceNum; }
            set { _LastInvoiceNum = value; }
        }
        public decimal InvoiceLimit
        {
            get { return _InvoiceLimit; }
            set { _InvoiceLimit = value; }
        }
        public string DefaultInvNote
        {
            get { return _DefaultInvNote; }
            set { _DefaultInvNote = value; }
        }
        public System.DateTime LastInvoiceDate
        {
            get { return _LastInvoiceDate; }
            set { _LastInvoiceDate = value; }
        }
        public int DefaultGLAccount
        {
            get { return _DefaultGLAccount; }
            set { _DefaultGLAccount = value; }
        }
        public bool Tax
        {
            get { return _Tax; }
            set { _Tax = value; }
        }
        public decimal TaxRate
        {
            get { return _TaxRate; }
            set { _TaxRate = value; }
        }
        public bool ExportedAsPaid
        {
            get { return _ExportedAsPaid; }
            set { _ExportedAsPaid = value; }
        }

        public bool CancelCreditHold
        {
            get { return _CancelCreditHold; }
            set { _CancelCreditHold = value; }
        }

        public bool AllowOpenCreditOverride
        {
            get { return _AllowOpenCreditOverride; }
            set { _AllowOpenCreditOverride = value; }
        }
        public string InvoiceDisclaimer
        {
            get { return _InvoiceDisclaimer; }
            set { _InvoiceDisclaimer = value; }
        }
        public string ReceiptMessage
        {
            get { return _ReceiptMessage; }
            set { _ReceiptMessage = value; }
        }
        

    }
}
