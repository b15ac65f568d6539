/*
 * Holds one charge group as a name and a decimal rate. The setters accept any value, including
 * negatives, and apply no rounding.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
        public class ChargeGroup : BusinessEntity
    {
        private int _ID;
        private String _Groupname = String.Empty;
        /// <summary>
        /// GroupRate has no initializer, so a new group reads as a rate of zero.
        /// </summary>
        private decimal _GroupRate;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String Groupname
        {
            get { return _Groupname; }
            set { _Groupname = value; }
        }
        public decimal GroupRate
        {
            get { return _GroupRate; }
            set { _GroupRate = value; }
        }

    }//CLASS ENDS HERE
}
