/*
 * Carries an ID and a Description behind plain get and set properties; Description starts as
 * String.Empty, but its setter stores whatever it is given, null included.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Activity Type record.
    /// </summary>
    public class ActivityType : BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;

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
    }
}
