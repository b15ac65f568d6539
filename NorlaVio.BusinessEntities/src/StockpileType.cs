/*
 * Holds one stockpile type: an ID, a type name and a DailyReport flag, with properties that keep
 * values exactly as assigned.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Stockpile Type record.
    /// </summary>
    public class StockpileType : BusinessEntity
    {
        private int _ID;
        private String _TypeName = String.Empty;
        /// <summary>
        /// Starts false, so a new stockpile type is not marked for daily reporting until set.
        /// </summary>
        private bool _DailyReport = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String TypeName
        {
            get { return _TypeName; }
            set { _TypeName = value; }
        }

        public bool DailyReport
        {
            get { return _DailyReport; }
            set { _DailyReport = value; }
        }
    }
}
