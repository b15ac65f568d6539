/*
 * Holds one bed row as three plain int properties with no checks; ID, SupplierID and BedNum all
 * start at 0, so a record that was never filled reads as zeros.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Accommodation Bed record.
    /// </summary>
    public class AccommodationBed : BusinessEntity
    {
        private int _ID;
        private int _SupplierID;
        private int _BedNum;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        public int BedNum
        {
            get { return _BedNum; }
            set { _BedNum = value; }
        }
    }
}
