/*
 * Holds one named charging rate as a string name and a decimal rate. Both are plain properties
 * with no checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
        public class EmployeeChargeRate : BusinessEntity
    {
            private int _ID;
            private String _ChargeName = String.Empty;
            /// <summary>
            /// ChargingRate starts at 0.0M, so an unset rate reads as zero rather than as missing.
            /// </summary>
            private decimal _ChargingRate = 0.0M;

            public int ID
            {
                get { return _ID; }
                set { _ID = value; }
            }
            public String ChargeName
            {
                get { return _ChargeName; }
                set { _ChargeName = value; }
            }
            public decimal ChargingRate
            {
                get { return _ChargingRate; }
                set { _ChargingRate = value; }
            }

    }//CLASS ENDS HERE
}
