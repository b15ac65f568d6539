/*
 * Records one transaction against a vehicle: its date, integer type, GL code, total, key and
 * location, the employee, and the measured bowser reading, litres, hours, kilometres and tonnes.
 * Every property is stored as assigned; no total is worked out from the quantities, and nothing
 * checks them against any Vehicle record.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class VehicleTransaction : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// An int, whereas Vehicle.VehicleID is a string; Vehicle.ID is the int property on
        /// Vehicle.
        /// </summary>
        private int _VehicleID;
        private DateTime _TransDate;
        /// <summary>
        /// Stored as a bare int, so any match with a TransactionType's ID is left to the caller.
        /// </summary>
        private int _TransType;
        private int _GLCode;
        /// <summary>
        /// TransTotal is not derived from Litres or any rate; 40 litres leaves it at 0 until it is
        /// set.
        /// </summary>
        private decimal _TransTotal;
        private int _KeyID;
        private int _LocationID;
        private int _EmpID;
        /// <summary>
        /// BowserReading is stored separately from Litres, and nothing here computes litres from
        /// successive readings.
        /// </summary>
        private decimal _BowserReading;
        private decimal _Litres;
        private decimal _Hours;
        private decimal _Kilometres;
        private decimal _Tonnes;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public int VehicleID
        {
            set { _VehicleID = value; }
            get { return _VehicleID; }
        }
        public DateTime TransDate
        {
            set { _TransDate = value; }
            get { return _TransDate; }
        }
        public int TransType
        {
            set { _TransType = value; }
            get { return _TransType; }
        }
        public int GLCode
        {
            set { _GLCode = value; }
            get { return _GLCode; }
        }
        public decimal TransTotal
        {
            set { _TransTotal = value; }
            get { return _TransTotal; }
        }
        public int KeyID
        {
            set { _KeyID = value; }
            get { return _KeyID; }
        }
        public int LocationID
        {
            set { _LocationID = value; }
            get { return _LocationID; }
        }
        public int EmpID
        {
            set { _EmpID = value; }
            get { return _EmpID; }
        }
        public decimal BowserReading
        {
            set { _BowserReading = value; }
            get { return _BowserReading; }
        }
        public decimal Litres
        {
            set { _Litres = value; }
            get { return _Litres; }
        }
        public decimal Hours
        {
            set { _Hours = value; }
            get { return _Hours; }
        }
        public decimal Kilometres
        {
            set { _Kilometres = value; }
            get { return _Kilometres; }
        }
        public decimal Tonnes
        {
            set { _Tonnes = value; }
            get { return _Tonnes; }
        }
    }
}
