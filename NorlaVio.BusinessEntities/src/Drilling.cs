/*
 * Records one drilling entry. Date, shift, docket number, operator, pattern and drill number
 * identify it, and decimal fields record metres drilled and hours split into drilling, standby,
 * tramming, breakdown, mine delay, maintenance and miscellaneous time. Free-text defect notes and
 * comments complete the record. Nothing here totals the hours, checks them against a shift length,
 * or derives a rate such as metres per hour; each property just stores its value.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class Drilling : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// DrillDate defaults to DateTime.MinValue and carries whatever time part the caller
        /// supplies.
        /// </summary>
        private System.DateTime _DrillDate;
        /// <summary>
        /// Shift is an int here, as in DailyReport and DailyShiftReport, but EquipmentDowntime
        /// holds it as a string.
        /// </summary>
        private int _Shift;
        /// <summary>
        /// DocketNumber is text, not a number, so leading zeros and letters are kept exactly as
        /// entered.
        /// </summary>
        private string _DocketNumber;
        /// <summary>
        /// Operator, Pattern and DrillNumber are int codes defaulting to 0. None is resolved or
        /// range-checked here.
        /// </summary>
        private int _Operator;
        private int _Pattern;
        private int _DrillNumber;
        /// <summary>
        /// DrillMetres and every hours figure are decimals defaulting to 0. Because no setter
        /// checks the sign, negative values are accepted.
        /// </summary>
        private decimal _DrillMetres;
        /// <summary>
        /// The seven hour categories are separate fields, so a shift total exists only if it is
        /// added up outside this class. For example, 8.5 drilling plus 1.5 standby plus 2
        /// maintenance gives 12 hours.
        /// </summary>
        private decimal _DrillHours;
        private decimal _StandByHours;
        private decimal _TrammingHours;
        private decimal _BreakdownHours;
        private decimal _MineDelayHours;
        private decimal _MaintHours;
        private decimal _MiscHours;
        /// <summary>
        /// DefectNotes and Comments default to null and accept any length of text.
        /// </summary>
        private string _DefectNotes;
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
        
        public System.DateTime DrillDate
        {
            get
            {
                return _DrillDate;
            }
            set
            {
                _DrillDate = value;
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
        
        public string DocketNumber
        {
            get
            {
                return _DocketNumber;
            }
            set
            {
                _DocketNumber = value;
            }
        }
        
        public int Operator
        {
            get
            {
                return _Operator;
            }
            set
            {
                _Operator = value;
            }
        }
        
        public int Pattern
        {
            get
            {
                return _Pattern;
            }
            set
            {
                _Pattern = value;
            }
        }
        
        public int DrillNumber
        {
            get
            {
                return _DrillNumber;
            }
            set
            {
                _DrillNumber = value;
            }
        }
        
        public decimal DrillMetres
        {
            get
            {
                return _DrillMetres;
            }
            set
            {
                _DrillMetres = value;
            }
        }
        
        public decimal DrillHours
        {
            get
            {
                return _DrillHours;
            }
            set
            {
                _DrillHours = value;
            }
        }
        
        public decimal StandByHours
        {
            get
            {
                return _StandByHours;
            }
            set
            {
                _StandByHours = value;
            }
        }
        
        public decimal TrammingHours
        {
            get
            {
                return _TrammingHours;
            }
            set
            {
                _TrammingHours = value;
            }
        }
        
        public decimal BreakdownHours
        {
            get
            {
                return _BreakdownHours;
            }
            set
            {
                _BreakdownHours = value;
            }
        }
        
        public decimal MineDelayHours
        {
            get
            {
                return _MineDelayHours;
            }
            set
            {
                _MineDelayHours = value;
            }
        }
        
        public decimal MaintHours
        {
            get
            {
                return _MaintHours;
            }
            set
            {
                _MaintHours = value;
            }
        }
        
        public decimal MiscHours
        {
            get
            {
                return _MiscHours;
            }
            set
            {
                _MiscHours = value;
            }
        }
        
        public string DefectNotes
        {
            get
            {
                return _DefectNotes;
            }
            set
            {
                _DefectNotes = value;
            }
        }
        
        public string Comments
        {
            get
            {
                return _Comments;
            }
            set
            {
                _Comments = value;
            }
        }
    }
}
