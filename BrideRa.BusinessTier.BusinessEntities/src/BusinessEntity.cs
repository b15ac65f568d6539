/*
 * Abstract base for the entity classes here, giving each an integer Id plus when and by whom it
 * was last changed.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    public abstract class BusinessEntity
    {
        private int _id;
        public int Id
        {
            get { return _id; }
            set { _id = value; }
        }

        /// <summary>
        /// new DateTime() equals DateTime.MinValue, so an entity that was never stamped reports
        /// year 1 rather than null.
        /// </summary>
        private DateTime _Updated = new DateTime();
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }

        private User _UpdatedBy;
        public User UpdatedBy
        {
            get { return _UpdatedBy; }
            set { _UpdatedBy = value; }
        }

    }//Class BusinessEntity
}
