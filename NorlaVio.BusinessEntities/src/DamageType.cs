/*
 * Describes one damage type as a status code, a description and an IsActive flag, all plain
 * properties.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class DamageType : BusinessEntity
    {
        private int _ID;
        private String _StatusCode = String.Empty;
        private String _Description = String.Empty;
        /// <summary>
        /// IsActive starts false, so a new instance reads as inactive until a caller sets it true.
        /// </summary>
        private bool _IsActive = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String StatusCode
        {
            get { return _StatusCode; }
            set { _StatusCode = value; }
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
