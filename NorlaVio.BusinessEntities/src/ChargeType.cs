/*
 * Stores a charge type's Name, ChargeDescrip and a Chargeable flag behind plain properties with no
 * validation; a new instance has ID 0 and empty strings.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Charge Type record.
    /// </summary>
    public class ChargeType : BusinessEntity
    {
        private int _ID;
        private String _Name = String.Empty;
        private String _ChargeDescrip = String.Empty;
        /// <summary>
        /// False by default, so a charge type that was never filled counts as not chargeable until
        /// set.
        /// </summary>
        private bool _Chargeable = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String Name
        {
            get { return _Name; }
            set { _Name = value; }
        }

        public String ChargeDescrip
        {
            get { return _ChargeDescrip; }
            set { _ChargeDescrip = value; }
        }

        public bool Chargeable
        {
            get { return _Chargeable; }
            set { _Chargeable = value; }
        }
    }
}
