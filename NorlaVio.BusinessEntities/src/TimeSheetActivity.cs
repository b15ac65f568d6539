/*
 * Records one activity within a time sheet, linked by TimeSheetID, with its start and end times,
 * the site, equipment, employee and cost links, distances, two material type/quantity pairs, and
 * serial and hole details. Two values are computed on every read instead of stored: TotalTime from
 * the start and end times, and TotalDistance from the start and end distances. Both are read-only,
 * so correct totals depend on setting both endpoints first. Every other property stores exactly
 * what is assigned.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class TimeSheetActivity : BusinessEntity
    {
        private int _ID;
        private int _TimeSheetID;
        /// <summary>
        /// Both times start at DateTime.MinValue, so TotalTime is 0 until they are set; setting
        /// only TimeStart makes TotalTime a large negative number, because the end is still
        /// MinValue.
        /// </summary>
        private DateTime _TimeStart = DateTime.MinValue;
        private DateTime _TimeEnd = DateTime.MinValue;
        private double _TotalTime;
        private int _ActivityID;
        private string _ActivityDescription = string.Empty;
        private int _Site;
        private int _EquipmentID;
        private int _EmployeeID;
        private int _CostCentre;
        private int _ProjectID;
        private int _JobID;
        private decimal _Cost = 0.0m;
        private decimal _DistanceStart = 0.0m;
        private decimal _DistanceEnd = 0.0m;
        private decimal _TotalDistance = 0.0m;
        /// <summary>
        /// Two fixed material type and quantity pairs; a third material cannot be recorded on one
        /// activity without another slot.
        /// </summary>
        private int _Material1Type;
        private decimal _Material1Qty = 0.0m;
        private int _Material2Type;
        private decimal _Material2Qty = 0.0m;
        private int _SerialType;
        private decimal _SerialQty = 0.0m;
        /// <summary>
        /// SerialNum starts empty and is stored separately from SerialType and SerialQty; nothing
        /// checks that they agree.
        /// </summary>
        private string _SerialNum = string.Empty;
        private decimal _HoleDia = 0.0m;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public int TimeSheetID
        {
            set { _TimeSheetID = value; }
            get { return _TimeSheetID; }
        }
        public DateTime TimeStart
        {
            set { _TimeStart = value; }
            get { return _TimeStart; }
        }
        public DateTime TimeEnd
        {
            set { _TimeEnd = value; }
            get { return _TimeEnd; }
        }
        /// <summary>
        /// Has no setter, so a stored total cannot be assigned; the value always comes from the two
        /// timestamps.
        /// </summary>
        public double TotalTime
        {
            get
            {
                // TotalHours includes fractions of an hour: a start of 08:00 and an end of 10:30
                // on the same day give 2.5, and an end before the start gives a negative result.
                return (_TimeEnd - _TimeStart).TotalHours;
            }
        }
        public int ActivityID
        {
            set { _ActivityID = value; }
            get { return _ActivityID; }
        }
        public string ActivityDescription
        {
            set { _ActivityDescription = value; }
            get { return _ActivityDescription; }
        }
        public int Site
        {
            set { _Site = value; }
            get { return _Site; }
        }
        public int EquipmentID
        {
            set { _EquipmentID = value; }
            get { return _EquipmentID; }
        }
        public int EmployeeID
        {
            set { _EmployeeID = value; }
            get { return _EmployeeID; }
        }
        public int CostCentre
        {
            set { _CostCentre = value; }
            get { return _CostCentre; }
        }
        public int ProjectID
        {
            set { _ProjectID = value; }
            get { return _ProjectID; }
        }
        public int JobID
        {
            set { _JobID = value; }
            get { return _JobID; }
        }
        /// <summary>
        /// Cost is stored as given and is not derived from TotalTime or any rate.
        /// </summary>
        public decimal Cost
        {
            set { _Cost = value; }
            get { return _Cost; }
        }
        public decimal DistanceStart
        {
            set { _DistanceStart = value; }
            get { return _DistanceStart; }
        }
        public decimal DistanceEnd
        {
            set { _DistanceEnd = value; }
            get { return _DistanceEnd; }
        }
        /// <summary>
        /// Computed as DistanceEnd minus DistanceStart on each read: a start of 120.5 and an end of
        /// 135 give 14.5, and with only the start set the result is negative.
        /// </summary>
        public decimal TotalDistance
        {
            get
            {
                return _DistanceEnd - _DistanceStart;
            }
        }
        public int Material1Type
        {
            set { _Material1Type = value; }
            get { return _Material1Type; }
        }
        public decimal Material1Qty
        {
            set { _Material1Qty = value; }
            get { return _Material1Qty; }
        }
        public int Material2Type
        {
            set { _Material2Type = value; }
            get { return _Material2Type; }
        }
        public decimal Material2Qty
        {
            set { _Material2Qty = value; }
            get { return _Material2Qty; }
        }
        public int SerialType
        {
            set { _SerialType = value; }
            get { return _SerialType; }
        }
        public decimal SerialQty
        {
            set { _SerialQty = value; }
            get { return _SerialQty; }
        }
        public string SerialNum
        {
            set { _SerialNum = value; }
            get { return _SerialNum; }
        }
        public decimal HoleDia
        {
            set { _HoleDia = value; }
            get { return _HoleDia; }
        }
    }
}
