/*
 * Describes one SOP record: a title, an SOP number, a prerequisite, a renewal period, and links by
 * int ID to a client and a document. All ints start at zero and both strings start at null, and no
 * member validates or derives anything.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for SOP
    /// </summary>
    public class SOP : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _Title;
        public String Title
        {
            get { return _Title; }
            set { _Title = value; }
        }

        private String _SOPNum;
        public String SOPNum
        {
            get { return _SOPNum; }
            set { _SOPNum = value; }
        }

        /// <summary>
        /// PreRequisite holds a single int, so there is one value per record, and nothing stops it
        /// from equalling this record's own ID.
        /// </summary>
        private int _PreRequisite = 0;
        public int PreRequisite
        {
            get { return _PreRequisite; }
            set { _PreRequisite = value; }
        }

        private int _RenewalPeriod = 0;
        public int RenewalPeriod
        {
            get { return _RenewalPeriod; }
            set { _RenewalPeriod = value; }
        }

        private int _ClientID = 0;
        public int ClientID
        {
            get { return _ClientID; }
            set { _ClientID = value; }
        }

        private int _DocID = 0;
        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }

        public SOP() { }
    }
    
    
}
