/*
 * Records an amount for one stockpile and activity on a report date, as plain properties plus an
 * ID, with no checks or derived values.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class DailyStockpileReport : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        private System.DateTime _ReportDate;
        private string _Activity;
        /// <summary>
        /// Stockpile and Activity are free text that defaults to null. Nothing here ties a
        /// stockpile name to any list.
        /// </summary>
        private string _Stockpile;
        /// <summary>
        /// Amount is an int, unlike the decimal figures in DailyReport and DailyShiftReport.
        /// Fractional amounts cannot be held, so a value such as 12.7 must be converted to an int
        /// by whoever sets it.
        /// </summary>
        private int _Amount;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public System.DateTime ReportDate
        {
            get
            {
                return _ReportDate;
            }
            set
            {
                _ReportDate = value;
            }
        }
        
        public string Activity
        {
            get
            {
                return _Activity;
            }
            set
            {
                _Activity = value;
            }
        }
        
        public string Stockpile
        {
            get
            {
                return _Stockpile;
            }
            set
            {
                _Stockpile = value;
            }
        }
        
        public int Amount
        {
            get
            {
                return _Amount;
            }
            set
            {
                _Amount = value;
            }
        }
    }
}
