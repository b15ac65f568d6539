/*
 * Records a return approval for one stock item and serial, with its RA number and date, supplier
 * and invoice IDs, an outcome and two text fields. The IDs are plain ints that default to zero.
 * The strings and RADate have no initializer, so a new instance has null RANum, Outcome, Notes and
 * Comments and RADate at DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for ReturnApproval
    /// </summary>
    public class ReturnApproval : BusinessEntity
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

        private int _SerialID = 0;
        public int SerialID
        {
            get { return _SerialID; }
            set { _SerialID = value; }
        }

        private String _RANum;
        public String RANum
        {
            get { return _RANum; }
            set { _RANum = value; }
        }

        private DateTime _RADate;
        public DateTime RADate
        {
            get { return _RADate; }
            set { _RADate = value; }
        }

        private int _SupplierID = 0;
        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        private int _InvoiceID = 0;
        public int InvoiceID
        {
            get { return _InvoiceID; }
            set { _InvoiceID = value; }
        }

        /// <summary>
        /// Outcome is free text with no allowed set of values enforced here, so comparisons against
        /// it depend on the exact spelling and case stored.
        /// </summary>
        private String _Outcome;
        public String Outcome
        {
            get { return _Outcome; }
            set { _Outcome = value; }
        }

        private String _Notes;
        public String Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

        private String _Comments;
        public String Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        public ReturnApproval() { }
    }
    
    
}
