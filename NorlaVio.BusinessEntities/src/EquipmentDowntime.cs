/*
 * Records one downtime event for a piece of equipment, holding the equipment, its type, the reason
 * code, the date and the shift as plain properties.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class EquipmentDowntime : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// EquipmentID and EquipmentType are stored separately, so nothing here keeps the type
        /// consistent with the equipment's own type.
        /// </summary>
        private int _EquipmentID;
        private int _EquipmentType;
        /// <summary>
        /// DowntimeReason is an int code defaulting to 0 and is not resolved here.
        /// </summary>
        private int _DowntimeReason;
        /// <summary>
        /// DowntimeDate is the only time value. There is no duration or end time, so the entity
        /// records when downtime occurred but not how long it lasted.
        /// </summary>
        private System.DateTime _DowntimeDate;
        /// <summary>
        /// Shift is a string here, whereas DailyReport, DailyShiftReport and Drilling hold Shift as
        /// an int, so values passed between them need converting.
        /// </summary>
        private string _Shift;
        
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
        
        public int EquipmentID
        {
            get
            {
                return _EquipmentID;
            }
            set
            {
                _EquipmentID = value;
            }
        }
        
        public int EquipmentType
        {
            get
            {
                return _EquipmentType;
            }
            set
            {
                _EquipmentType = value;
            }
        }
        
        public int DowntimeReason
        {
            get
            {
                return _DowntimeReason;
            }
            set
            {
                _DowntimeReason = value;
            }
        }
        
        public System.DateTime DowntimeDate
        {
            get
            {
                return _DowntimeDate;
            }
            set
            {
                _DowntimeDate = value;
            }
        }
        
        public string Shift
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
    }
}
