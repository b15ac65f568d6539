/*
 * Holds one incident category as a plain data record: an ID, a description and an active flag,
 * each behind a get/set property that stores values without checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Incident Category record.
    /// </summary>
    public class IncidentCategory : BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;
        /// <summary>
        /// Starts false, so a new category reads as inactive until a caller sets it.
        /// </summary>
        private bool _IsActive = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }
    }
}
