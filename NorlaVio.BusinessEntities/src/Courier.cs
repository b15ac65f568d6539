/*
 * Holds a courier's name, freight type and contact details as plain string properties beside an
 * int ID; all strings start empty and none is validated or formatted.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Courier record.
    /// </summary>
    public class Courier : BusinessEntity
    {
        private int _ID;
        private String _CourierName = String.Empty;
        private String _FreightType = String.Empty;
        private String _Phone = String.Empty;
        private String _Fax = String.Empty;
        private String _Email = String.Empty;
        /// <summary>
        /// Updated is a String here rather than a DateTime, so whatever is stored is text that this
        /// class never parses or compares as a date.
        /// </summary>
        private String _Updated = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String CourierName
        {
            get { return _CourierName; }
            set { _CourierName = value; }
        }

        public String FreightType
        {
            get { return _FreightType; }
            set { _FreightType = value; }
        }

        public String Phone
        {
            get { return _Phone; }
            set { _Phone = value; }
        }

        public String Fax
        {
            get { return _Fax; }
            set { _Fax = value; }
        }

        public String Email
        {
            get { return _Email; }
            set { _Email = value; }
        }

        public String Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }
    }
}
