/*
 * Records one change to a stockpile: the parent stockpile's integer ID, a whole-number tonnage,
 * the date and a reason. Nothing here applies the change to a Stockpile; the values are only
 * stored.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class StockpileAdjustment : BusinessEntity
    {
        private int _ID;
        private int _StockpileParent;
        /// <summary>
        /// Tonnes is a signed int, so a negative adjustment can be stored; AdjustmentReason has no
        /// initializer and starts null.
        /// </summary>
        private int _Tonnes;
        private DateTime _DateAdjusted;
        private String _AdjustmentReason;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int StockpileParent
        {
            get { return _StockpileParent; }
            set { _StockpileParent = value; }
        }

        public int Tonnes
        {
            get { return _Tonnes; }
            set { _Tonnes = value; }
        }

        public DateTime DateAdjusted
        {
            get { return _DateAdjusted; }
            set { _DateAdjusted = value; }
        }

        public string AdjustmentReason
        {
            get { return _AdjustmentReason; }
            set { _AdjustmentReason = value; }
        }
    }
}
