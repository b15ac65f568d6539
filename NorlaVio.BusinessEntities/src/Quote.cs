/*
 * Holds one quote's header data as plain settable properties on a BusinessEntity subclass, each
 * backed by a private field whose initializer sets the starting value. No property validates or
 * derives anything: each getter returns exactly what was last set, so totals, status rules and
 * numbering are left to whatever code fills the object. Strings start as String.Empty rather than
 * null, numbers start at zero and the date starts at DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Quote
    /// </summary>
    public class Quote : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _QuoteNum = String.Empty;
        public string QuoteNum
        {
            get { return _QuoteNum; }
            set { _QuoteNum = value; }
        }

        private string _QuoteName = String.Empty;
        public string QuoteName
        {
            get { return _QuoteName; }
            set { _QuoteName = value; }
        }

        private int _CustomerID = 0;
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        private int _RequestedBy = 0;
        public int RequestedBy
        {
            get { return _RequestedBy; }
            set { _RequestedBy = value; }
        }

        private int _CreatedBy = 0;
        public int CreatedBy
        {
            get { return _CreatedBy; }
            set { _CreatedBy = value; }
        }

        private int _Supervisor = 0;
        public int Supervisor
        {
            get { return _Supervisor; }
            set { _Supervisor = value; }
        }

        /// <summary>
        /// Inside this class the simple name QuoteStatus resolves to this int property, not to the
        /// QuoteStatus entity type in the same namespace, so code added here that needs the type
        /// must qualify it.
        /// </summary>
        private int _QuoteStatus = 0;
        public int QuoteStatus
        {
            get { return _QuoteStatus; }
            set { _QuoteStatus = value; }
        }

        private DateTime _QuoteDateTime = DateTime.MinValue;
        public DateTime QuoteDateTime
        {
            get { return _QuoteDateTime; }
            set { _QuoteDateTime = value; }
        }

        /// <summary>
        /// The 0.0M literal keeps one decimal place of scale, so an untouched QuoteValue formats as
        /// "0.0" rather than "0"; the same holds for AdminPercentage and Margin below.
        /// </summary>
        private Decimal _QuoteValue = 0.0M;
        public Decimal QuoteValue
        {
            get { return _QuoteValue; }
            set { _QuoteValue = value; }
        }

        private String _Notes = String.Empty;
        public String Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

        private String _Comments = String.Empty;
        public String Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        private Decimal _AdminPercentage = 0.0M;
        public Decimal AdminPercentage
        {
            get { return _AdminPercentage; }
            set { _AdminPercentage = value; }
        }

        private Decimal _Margin = 0.0M;
        public Decimal Margin
        {
            get { return _Margin; }
            set { _Margin = value; }
        }

        /// <summary>
        /// Defaults to false; Quote_Pref has a flag with the same name, but nothing in this class
        /// reads or copies it.
        /// </summary>
        private bool _MarginOnCOGSOnly = false;
        public bool MarginOnCOGSOnly
        {
            get { return _MarginOnCOGSOnly; }
            set { _MarginOnCOGSOnly = value; }
        }

        public Quote() { }
    }
    
    
}
