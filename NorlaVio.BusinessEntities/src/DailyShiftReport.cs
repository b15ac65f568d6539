/*
 * Carries one per-shift line of a daily report as plain properties. Date, department, shift, crew,
 * activity and sub-activity name the line, Actual and Target carry its two figures, and
 * ReportSection is an int code. Unlike DailyReport it has no month or year totals. Nothing here
 * computes, validates or relates any property to another.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class DailyShiftReport : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        /// <summary>
        /// ID defaults to 0 and is neither generated nor checked here.
        /// </summary>
        private int _ID;
        private System.DateTime _ReportDate;
        private int _Department;
        private int _Shift;
        /// <summary>
        /// Crew, Activity and SubActivty are strings that start as null.
        /// </summary>
        private string _Crew;
        private string _Activity;
        /// <summary>
        /// The field and property are spelled SubActivty, so any lookup by member name must use
        /// exactly that spelling.
        /// </summary>
        private string _SubActivty;
        /// <summary>
        /// Actual and Target are independent decimals defaulting to 0. Nothing here derives a
        /// difference or percentage between them; a shift with Actual 80 and Target 100 stores just
        /// those two numbers.
        /// </summary>
        private decimal _Actual;
        private decimal _Target;
        /// <summary>
        /// ReportSection is declared last here, while DailyReport declares it near the top;
        /// declaration order has no effect on how this class behaves.
        /// </summary>
        private int _ReportSection;
        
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
        
        public string SubActivty
        {
            get
            {
                return _SubActivty;
            }
            set
            {
                _SubActivty = value;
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
    }
}
