/*
 * Carries one job category: an ID, a description and an integer JobType, all stored through plain
 * get/set properties with no validation.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Job Category record.
    /// </summary>
    public class JobCategory : BusinessEntity
    {
        private int _ID;
        private String _Description = String.Empty;
        /// <summary>
        /// Has no initialiser, so JobType is 0 until set, and no range check is applied to it.
        /// </summary>
        private int _JobType;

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

        public int JobType
        {
            get { return _JobType; }
            set { _JobType = value; }
        }
    }
}
