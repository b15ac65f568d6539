/*
 * Holds one customer category as a data record derived from BusinessEntity, with an ID,
 * description and customer type stored as given by setters.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Customer Category record.
    /// </summary>
    public class CustomerCategory : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// Starts empty rather than null on a new record, though the setter still accepts null.
        /// </summary>
        private String _Description = String.Empty;
        private int _CustomerType;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public int CustomerType
        {
            get { return _CustomerType; }
            set { _CustomerType = value; }
        }
    }
}
