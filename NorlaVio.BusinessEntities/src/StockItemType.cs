/*
 * Carries one stock item type: an ID, a description and an integer UsageType, each behind a
 * get/set property with no checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Stock Item Type record.
    /// </summary>
    public class StockItemType : BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;
        /// <summary>
        /// Has no initialiser, so UsageType is 0 on a new instance and any int is accepted.
        /// </summary>
        private int _UsageType;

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

        public int UsageType
        {
            get { return _UsageType; }
            set { _UsageType = value; }
        }
    }
}
