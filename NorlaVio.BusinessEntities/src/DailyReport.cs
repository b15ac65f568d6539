/*
 * Holds one row of a daily report as plain settable properties on a BusinessEntity subclass. A
 * report date, section, department, shift and crew identify the row. Decimal figures carry the
 * day's actual and target, month and year totals with their variances, and an opening balance. No
 * property validates, derives or links to another, so whatever fills an instance must supply every
 * figure itself. A fresh instance holds zeros for the numbers, DateTime.MinValue for ReportDate,
 * and null for the three strings.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class DailyReport : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        /// <summary>
        /// ID stays 0 until a caller assigns it, because nothing in this class generates or checks
        /// it.
        /// </summary>
        private int _ID;
        /// <summary>
        /// ReportDate defaults to DateTime.MinValue and keeps any time part the caller supplies;
        /// nothing here truncates it to a date.
        /// </summary>
        private System.DateTime _ReportDate;
        /// <summary>
        /// ReportSection, Department and Shift are bare int codes. Nothing here resolves them or
        /// limits their range, so 0 and negative values are accepted as readily as real codes.
        /// </summary>
        private int _ReportSection;
        private int _Department;
        private int _Shift;
        /// <summary>
        /// Crew and Activity are free text that defaults to null rather than empty, so a reader of
        /// a fresh or partly filled instance must allow for null.
        /// </summary>
        private string _Crew;
        private string _Activity;
        /// <summary>
        /// Actual and Target are independent decimals, so a day's figures such as 0.1 are held
        /// exactly without binary rounding. Nothing here compares the two or flags a shortfall.
        /// </summary>
        private decimal _Actual;
        private decimal _Target;
        private decimal _MonthActual;
        private decimal _MonthTarget;
        /// <summary>
        /// MonthVariance and YearVariance are stored values, not computed ones. Setting MonthActual
        /// to 120 and MonthTarget to 100 leaves MonthVariance at whatever was last assigned; it
        /// does not become 20 or -20. The caller must set all three together to keep them
        /// consistent.
        /// </summary>
        private decimal _MonthVariance;
        private decimal _YearActual;
        private decimal _YearTarget;
        private decimal _YearVariance;
        /// <summary>
        /// OpeningBalance is one more independent decimal. No arithmetic in this class ties it to
        /// the day, month or year figures.
        /// </summary>
        private decimal _OpeningBalance;
        private string _Comments;
        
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
        
        public int ReportSection
        {
            get
            {
                return _ReportSection;
            }
            set
            {
                _ReportSection = value;
            }
        }
        
        public int Department
        {
            get
            {
                return _Department;
            }
            set
            {
                _Department = value;
            }
        }
        
        public int Shift
        {
            get
            {
                return _Shift;
            }
            set
            {
                _Shift = value;
            }
        }
        
        public string Crew
        {
            get
            {
                return _Crew;
            }
            set
            {
                _Crew = value;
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
        
        public decimal Actual
        {
            get
            {
                return _Actual;
            }
            set
            {
                _Actual = value;
            }
        }
        
        public decimal Target
        {
            get
            {
                return _Target;
            }
            set
            {
                _Target = value;
            }
        }
        
        public decimal MonthActual
        {
            get
            {
                return _MonthActual;
            }
            set
            {
                _MonthActual = value;
            }
        }
        
        public decimal MonthTarget
        {
            get
            {
                return _MonthTarget;
            }
            set
            {
                _MonthTarget = value;
            }
        }
        
        /// <summary>
        /// Reading MonthVariance returns only the stored field. It is never recalculated from
        /// MonthActual and MonthTarget, even after either of them changes.
        /// </summary>
        public decimal MonthVariance
        {
            get
            {
                return _MonthVariance;
            }
            set
            {
                _MonthVariance = value;
            }
        }
        
        public decimal YearActual
        {
            get
            {
                return _YearActual;
            }
            set
            {
                _YearActual = value;
            }
        }
        
        public decimal YearTarget
        {
            get
            {
                return _YearTarget;
            }
            set
            {
                _YearTarget = value;
            }
        }
        
        /// <summary>
        /// YearVariance behaves the same way as MonthVariance: it is read back exactly as last set
        /// and is unaffected by YearActual or YearTarget.
        /// </summary>
        public decimal YearVariance
        {
            get
            {
                return _YearVariance;
            }
            set
            {
                _YearVariance = value;
            }
        }
        
        public decimal OpeningBalance
        {
            get
            {
                return _OpeningBalance;
            }
            set
            {
                _OpeningBalance = value;
            }
        }
        
        public string Comments
        {
            get
            {
                return _Comments;
            }
            // Comments accepts null or any length of text unchanged.
            set
            {
                _Comments = value;
            }
        }
    }
}
