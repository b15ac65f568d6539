/*
 * Holds one location: an ID, a display name, a location code and a fuel-location flag, stored
 * through unchecked get/set properties.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Location record.
    /// </summary>
    public class Location : BusinessEntity
    {
        private int _ID;
        private String _Name = String.Empty;
        /// <summary>
        /// Name and LocationCode are separate strings with no link enforced here, and both start
        /// empty rather than null.
        /// </summary>
        private String _LocationCode = String.Empty;
        /// <summary>
        /// Starts false, so a location is not marked as a fuel location unless a caller sets it.
        /// </summary>
        private bool _FuelLocation = false;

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

        public String LocationCode
        {
            get { return _LocationCode; }
            set { _LocationCode = value; }
        }

        public bool FuelLocation
        {
            get { return _FuelLocation; }
            set { _FuelLocation = value; }
        }
    }
}
