/*
 * Records one rail movement: its date, a ConNote string, arrival and departure times, wagon and
 * tonnage counts, product type, slot, port stockpile, and a MinDelay count with a DelayReason.
 * Unlike most entities in this namespace, its DateTime and string fields have no initializer.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for RailOperation
    /// </summary>
    public class RailOperation : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        /// <summary>
        /// An unassigned DateTime field holds default(DateTime), which equals DateTime.MinValue, so
        /// RailDate, TimeArrived and TimeDeparted start at the same value as explicitly initialised
        /// dates elsewhere.
        /// </summary>
        private DateTime _RailDate;
        public DateTime RailDate
        {
            get { return _RailDate; }
            set { _RailDate = value; }
        }

        /// <summary>
        /// With no initializer, ConNote starts as null rather than String.Empty, so calling
        /// ConNote.Length or Trim on a new instance throws a NullReferenceException; DelayReason
        /// below behaves the same.
        /// </summary>
        private String _ConNote;
        public String ConNote
        {
            get { return _ConNote; }
            set { _ConNote = value; }
        }

        /// <summary>
        /// No check keeps TimeDeparted after TimeArrived, so a duration computed from the two can
        /// come out negative.
        /// </summary>
        private DateTime _TimeArrived;
        public DateTime TimeArrived
        {
            get { return _TimeArrived; }
            set { _TimeArrived = value; }
        }

        private DateTime _TimeDeparted;
        public DateTime TimeDeparted
        {
            get { return _TimeDeparted; }
            set { _TimeDeparted = value; }
        }

        private int _TotalWagons = 0;
        public int TotalWagons
        {
            get { return _TotalWagons; }
            set { _TotalWagons = value; }
        }

        private int _TotalTonnes = 0;
        public int TotalTonnes
        {
            get { return _TotalTonnes; }
            set { _TotalTonnes = value; }
        }

        private int _ProductType = 0;
        public int ProductType
        {
            get { return _ProductType; }
            set { _ProductType = value; }
        }

        private int _Slot = 0;
        public int Slot
        {
            get { return _Slot; }
            set { _Slot = value; }
        }

        private int _PortStockpile = 0;
        public int PortStockpile
        {
            get { return _PortStockpile; }
            set { _PortStockpile = value; }
        }

        private int _MinDelay = 0;
        public int MinDelay
        {
            get { return _MinDelay; }
            set { _MinDelay = value; }
        }

        private String _DelayReason;
        public String DelayReason
        {
            get { return _DelayReason; }
            set { _DelayReason = value; }
        }

        public RailOperation() { }
    }
    
    
}
