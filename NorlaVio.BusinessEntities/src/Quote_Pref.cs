/*
 * Holds quoting settings for an Organisation ID: the last quote number and date, a number prefix,
 * switches for automatic numbering, e-mail and notifications, a form selector and default admin
 * and margin percentages. Each value is a plain stored property with no logic. Any number
 * generation from QuotePrefix and LastQuoteNum, and any use of these defaults on a new Quote,
 * happens in code that reads this object.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Quote_Pref
    /// </summary>
    public class Quote_Pref : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _Organisation = 0;
        public int Organisation
        {
            get { return _Organisation; }
            set { _Organisation = value; }
        }

        /// <summary>
        /// LastQuoteNum is a string, not an int, so incrementing it needs parsing by the caller; it
        /// starts as String.Empty, which int.Parse rejects with a FormatException.
        /// </summary>
        private String _LastQuoteNum = String.Empty;
        public String LastQuoteNum
        {
            get { return _LastQuoteNum; }
            set { _LastQuoteNum = value; }
        }

        private DateTime _LastQuoteDate = DateTime.MinValue;
        public DateTime LastQuoteDate
        {
            get { return _LastQuoteDate; }
            set { _LastQuoteDate = value; }
        }

        private String _QuotePrefix = String.Empty;
        public String QuotePrefix
        {
            get { return _QuotePrefix; }
            set { _QuotePrefix = value; }
        }

        private bool _AutoQuoteNum = false;
        public bool AutoQuoteNum
        {
            get { return _AutoQuoteNum; }
            set { _AutoQuoteNum = value; }
        }

        private bool _AutoQuoteEmail = false;
        public bool AutoQuoteEmail
        {
            get { return _AutoQuoteEmail; }
            set { _AutoQuoteEmail = value; }
        }

        private bool _QuoteEveryChange = false;
        public bool QuoteEveryChange
        {
            get { return _QuoteEveryChange; }
            set { _QuoteEveryChange = value; }
        }

        private bool _QuoteCustNotif = false;
        public bool QuoteCustNotif
        {
            get { return _QuoteCustNotif; }
            set { _QuoteCustNotif = value; }
        }

        private bool _QuoteSuperNotif = false;
        public bool QuoteSuperNotif
        {
            get { return _QuoteSuperNotif; }
            set { _QuoteSuperNotif = value; }
        }

        /// <summary>
        /// This is one string, not a collection, and the class does not split or validate the
        /// addresses in it.
        /// </summary>
        private String _QuoteNotificationEmails = String.Empty;
        public String QuoteNotificationEmails
        {
            get { return _QuoteNotificationEmails; }
            set { _QuoteNotificationEmails = value; }
        }

        private int _QuoteForm = 0;
        public int QuoteForm
        {
            get { return _QuoteForm; }
            set { _QuoteForm = value; }
        }

        /// <summary>
        /// Both defaults start at 0.0M, which formats as "0.0" because the literal carries one
        /// decimal place of scale.
        /// </summary>
        private Decimal _DefaultAdminPercentage = 0.0M;
        public Decimal DefaultAdminPercentage
        {
            get { return _DefaultAdminPercentage; }
            set { _DefaultAdminPercentage = value; }
        }

        private Decimal _DefaultMarginPercentage = 0.0M;
        public Decimal DefaultMarginPercentage
        {
            get { return _DefaultMarginPercentage; }
            set { _DefaultMarginPercentage = value; }
        }

        /// <summary>
        /// Same name and default as Quote.MarginOnCOGSOnly; the two are separate fields and nothing
        /// here keeps them in step.
        /// </summary>
        private bool _MarginOnCOGSOnly = false;
        public bool MarginOnCOGSOnly
        {
            get { return _MarginOnCOGSOnly; }
            set { _MarginOnCOGSOnly = value; }
        }

        public Quote_Pref() { }
    }
    
    
}
