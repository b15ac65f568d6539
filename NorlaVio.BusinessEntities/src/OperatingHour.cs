/*
 * Carries one docket line of recorded hours. It repeats the docket, department, equipment,
 * operator, shift, crew and employer fields of OperatingHoursHeader and adds start and finish
 * readings, load figures, location and movement references and three posted flags. Every property
 * is a plain get/set over a private field with no validation or cross-checks, so a FinishHours
 * below StartHours, a negative LoadTonnes or a null string is stored as given. Unset ints and
 * decimals read 0, the flags read false, DocketDate reads DateTime.MinValue and the three text
 * fields read null.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class OperatingHour: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _DocketNumber;
        public int DocketNumber
        {
            get { return _DocketNumber; }
            set { _DocketNumber = value; }
        }

        /// <summary>
        /// No initializer, so DocketDate is DateTime.MinValue until set; Licenses and Part write
        /// the same default out explicitly, this class relies on the field default.
        /// </summary>
        private DateTime _DocketDate;
        public DateTime DocketDate
        {
            get { return _DocketDate; }
            set { _DocketDate = value; }
        }

        private int _Department;
        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        private int _EquipmentID;
        public int EquipmentID
        {
            get { return _EquipmentID; }
            set { _EquipmentID = value; }
        }

        private int _Operator;
        public int Operator
        {
            get { return _Operator; }
            set { _Operator = value; }
        }

        private int _EquipmentType;
        public int EquipmentType
        {
            get { return _EquipmentType; }
            set { _EquipmentType = value; }
        }

        private int _Shift;
        public int Shift
        {
            get { return _Shift; }
            set { _Shift = value; }
        }

        private int _Crew;
        public int Crew
        {
            get { return _Crew; }
            set { _Crew = value; }
        }

        private int _Employer;
        public int Employer
        {
            get { return _Employer; }
            set { _Employer = value; }
        }

        /// <summary>
        /// StartHours and FinishHours are independent decimals and the class computes no duration
        /// from them, so a caller wanting elapsed hours subtracts them itself, for example 1250.5
        /// start and 1258.0 finish give 7.5.
        /// </summary>
        private decimal _StartHours;
        public decimal StartHours
        {
            get { return _StartHours; }
            set { _StartHours = value; }
        }
      
        private decimal _FinishHours;
        public decimal FinishHours
        {
            get { return _FinishHours; }
            set { _FinishHours = value; }
        }

        /// <summary>
        /// MachineStartHours and MachineFinishHours are kept apart from StartHours and FinishHours,
        /// so the two pairs can differ on the same line; nothing here compares or reconciles them.
        /// </summary>
        private decimal _MachineStartHours;
        public decimal MachineStartHours
        {
            get { return _MachineStartHours; }
            set { _MachineStartHours = value; }
        }

        private decimal _MachineFinishHours;
        public decimal MachineFinishHours
        {
            get { return _MachineFinishHours; }
            set { _MachineFinishHours = value; }
        }

        private int _Location;
        public int Location
        {
            get { return _Location; }
            set { _Location = value; }
        }

        private int _Pad;
        public int Pad
        {
            get { return _Pad; }
            set { _Pad = value; }
        }

        private int _Source;
        public int Source
        {
            get { return _Source; }
            set { _Source = value; }
        }

        private int _Destination;
        public int Destination
        {
            get { return _Destination; }
            set { _Destination = value; }
        }

        private int _Stockpile;
        public int Stockpile
        {
            get { return _Stockpile; }
            set { _Stockpile = value; }
        }

        /// <summary>
        /// LoadTonnes, LoadHours and Loads are stored separately and never derived from each other;
        /// a per-load figure such as 120 tonnes over 4 loads giving 30 is left to the caller, which
        /// must also guard against Loads being 0.
        /// </summary>
        private decimal _LoadTonnes;
        public decimal LoadTonnes
        {
            get { return _LoadTonnes; }
            set { _LoadTonnes = value; }
        }

        private decimal _LoadHours;
        public decimal LoadHours
        {
            get { return _LoadHours; }
            set { _LoadHours = value; }
        }

        private int _Material;
        public int Material
        {
            get { return _Material; }
            set { _Material = value; }
        }

        private int _CostCode;
        public int CostCode
        {
            get { return _CostCode; }
            set { _CostCode = value; }
        }

        private int _Loads;
        public int Loads
        {
            get { return _Loads; }
            set { _Loads = value; }
        }

        private int _TruckNumber;
        public int TruckNumber
        {
            get { return _TruckNumber; }
            set { _TruckNumber = value; }
        }

        /// <summary>
        /// TonnesPosted, MachineHoursPosted and HoursPosted start false and change only when a
        /// caller sets them; they are not tied to the numeric values, so each flag can be true or
        /// false on its own.
        /// </summary>
        private bool _TonnesPosted;
        public bool TonnesPosted
        {
            get { return _TonnesPosted; }
            set { _TonnesPosted = value; }
        }

        private bool _MachineHoursPosted;
        public bool MachineHoursPosted
        {
            get { return _MachineHoursPosted; }
            set { _MachineHoursPosted = value; }
        }

        private bool _HoursPosted;
        public bool HoursPosted
        {
            get { return _HoursPosted; }
            set { _HoursPosted = value; }
        }

        /// <summary>
        /// Details, Hazards and Comments have no initializer and are null until set, unlike the
        /// string.Empty defaults in Licenses and Part; code that concatenates or measures them must
        /// allow for null.
        /// </summary>
        private string _Details;
        public string Details
        {
            get { return _Details; }
            set { _Details = value; }
        }

        private string _Hazards;
        public string Hazards
        {
            get { return _Hazards; }
            set { _Hazards = value; }
        }

        private string _Comments;
        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }
    }

}
