/*
 * Describes a type of equipment: description, capacity, an hourly target, three notification
 * thresholds, a service cycle in days, and a flag for automatically raising the next job. All are
 * plain stored fields. The only non-default initial values are an empty Description and an
 * HourTarget of 0.0.
 */
namespace NorlaVio.BusinessEntities
{
    public class EquipmentType : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        private string _Description = string.Empty;
        /// <summary>
        /// Capacity is an int, so fractional capacities cannot be held.
        /// </summary>
        private int _Capacity;
        /// <summary>
        /// The decimal constructor takes low, middle and high 32-bit parts, a sign flag and a
        /// scale. Zeros with scale 1 give the value 0 written as 0.0, which equals 0m but prints as
        /// "0.0" rather than "0".
        /// </summary>
        private decimal _HourTarget = new decimal(0, 0, 0, false, 1);
        /// <summary>
        /// HourNotifFlag, KilometreNotifFlag and MonthNotifFlag are ints defaulting to 0. Nothing
        /// in this class reads or compares them.
        /// </summary>
        private int _HourNotifFlag;
        private int _KilometreNotifFlag;
        private int _MonthNotifFlag;
        /// <summary>
        /// ServiceCycleDays defaults to 0 and accepts negative values. No date arithmetic is done
        /// in this class.
        /// </summary>
        private int _ServiceCycleDays;
        /// <summary>
        /// AutoRaiseNextJob defaults to false, so a new type does not request an automatic next job
        /// unless a caller sets it.
        /// </summary>
        private bool _AutoRaiseNextJob;
        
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
        
        public string Description
        {
            get
            {
                return _Description;
            }
            set
            {
                _Description = value;
            }
        }
        
        public int Capacity
        {
            get
            {
                return _Capacity;
            }
            set
            {
                _Capacity = value;
            }
        }
        
        public decimal HourTarget
        {
            get
            {
                return _HourTarget;
            }
            set
            {
                _HourTarget = value;
            }
        }
        
        public int HourNotifFlag
        {
            get
            {
                return _HourNotifFlag;
            }
            set
            {
                _HourNotifFlag = value;
            }
        }
        
        public int KilometreNotifFlag
        {
            get
            {
                return _KilometreNotifFlag;
            }
            set
            {
                _KilometreNotifFlag = value;
            }
        }
        
        public int MonthNotifFlag
        {
            get
            {
                return _MonthNotifFlag;
            }
            set
            {
                _MonthNotifFlag = value;
            }
        }
        
        public int ServiceCycleDays
        {
            get
            {
                return _ServiceCycleDays;
            }
            set
            {
                _ServiceCycleDays = value;
            }
        }
        
        public bool AutoRaiseNextJob
        {
            get
            {
                return _AutoRaiseNextJob;
            }
            set
            {
                _AutoRaiseNextJob = value;
            }
        }
    }
}
