/*
 * Holds an invoice header as get/set properties over private fields: its number, client, dates,
 * totals, status and who raised and last changed it. Unlike most entities in this document it does
 * not derive from BusinessEntity. No setter checks or links its value, so the total, balance and
 * paid flag each change only when set on their own.
 */
using System;

namespace NorlaVio.BusinessEntities
{
    public class InvoiceHeader
    {
        private int _ID;
        /// <summary>
        /// The invoice number is text, while Invoice_Pref.LastInvoiceNum is an int, so a number
        /// taken from there must be converted before it fits here.
        /// </summary>
        private string _InvoiceNum;
        private bool _CreditNote;
        /// <summary>
        /// DateTime is a value type, so an unset date reads as DateTime.MinValue rather than null.
        /// </summary>
        private DateTime _InvDate;
        private int _InvClient;
        private string _OrderNum;
        private string _QuoteNum;
        private int _MasterJobNum;
        private int _ProjectID;
        private decimal _InvTotal;
        /// <summary>
        /// Held as an int, the same type as InvoiceStatu.ID; nothing here checks that a matching
        /// row exists.
        /// </summary>
        private int _InvStatus;
        private bool _Paid;
        /// <summary>
        /// Independent of InvTotal and Paid: setting BalanceOwing to 0 does not set Paid, and an
        /// InvTotal of 100 with a balance of 40 is never cross-checked here.
        /// </summary>
        private decimal _BalanceOwing;
        private string _RaisedBy;
        private string _UpdateUser;
        private DateTime _Updated;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string InvoiceNum
        {
            get { return _InvoiceNum; }
            set { _InvoiceNum = value; }
        }
        public bool CreditNote
        {
            get { return _CreditNote; }
            set { _CreditNote = value; }
        }
        public DateTime InvDate
        {
            get { return _InvDate; }
            set { _InvDate = value; }
        }
        public int InvClient
        {
            get { return _InvClient; }
            set { _InvClient = value; }
        }
        public string OrderNum
        {
            get { return _OrderNum; }
            set { _OrderNum = value; }
        }
        public string QuoteNum
        {
            get { return _QuoteNum; }
            set { _QuoteNum = value; }
        }
        public int MasterJobNum
        {
            get { return _MasterJobNum; }
            set { _MasterJobNum = value; }
        }
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }
        public decimal InvTotal
        {
            get { return _InvTotal; }
            set { _InvTotal = value; }
        }
        public int InvStatus
        {
            get { return _InvStatus; }
            set { _InvStatus = value; }
        }
        public bool Paid
        {
            get { return _Paid; }
            set { _Paid = value; }
        }
        public decimal BalanceOwing
        {
            get { return _BalanceOwing; }
            set { _BalanceOwing = value; }
        }
        public string RaisedBy
        {
            get { return _RaisedBy; }
            set { _RaisedBy = value; }
        }
        public string UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }

    }
}
