/*
 * Holds one settings record as plain properties: three form and data path strings, two default
 * email strings, a job-history switch and four integer stock lookup values. The accessors store
 * and return values unchanged. They do not check that paths exist or that email addresses are well
 * formed.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;



namespace NorlaVio.BusinessEntities
{
    public class JalnoLor_Sy : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Every string field starts empty rather than null, so each reads as an empty string until
        /// something else is assigned.
        /// </summary>
        private string _AIFormPath = String.Empty;
        private string _AIDataPath = String.Empty;
        private string _AIFormName = String.Empty;
        private string _DefaultFieldEmail = String.Empty;
        private string _DefaultHQEmail = String.Empty;
        private bool _IncludeJobHistory = false;
        /// <summary>
        /// The four stock lookup values are separate integer fields, not a collection, so adding a
        /// fifth means adding a new field and property. Each defaults to zero.
        /// </summary>
        private int _StockLookup1 = 0;
        private int _StockLookup2 = 0;
        private int _StockLookup3 = 0;
        private int _StockLookup4 = 0;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public string AIFormPath
        {
            get { return _AIFormPath; }
            set { _AIFormPath = value; }
        }

        public string AIDataPath
        {
            get { return _AIDataPath; }
            set { _AIDataPath = value; }
        }

        public string AIFormName
        {
            get { return _AIFormName; }
            set { _AIFormName = value; }
        }

        public string DefaultFieldEmail
        {
            get { return _DefaultFieldEmail; }
            set { _DefaultFieldEmail = value; }
        }

        public string DefaultHQEmail
        {
            get { return _DefaultHQEmail; }
            set { _DefaultHQEmail = value; }
        }

        public bool IncludeJobHistory
        {
            get { return _IncludeJobHistory; }
            set { _IncludeJobHistory = value; }

        }

        public int StockLookup1
        {
            get { return _StockLookup1; }
            set { _StockLookup1 = value; }

        }

        public int StockLookup2
        {
            get { return _StockLookup2; }
            set { _StockLookup2 = value; }

        }

        public int StockLookup3
        {
            get { return _StockLookup3; }
            set { _StockLookup3 = value; }

        }

        public int StockLookup4
        {
            get { return _StockLookup4; }
            set { _StockLookup4 = value; }

        }

    }
}
