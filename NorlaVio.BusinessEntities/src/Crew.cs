/*
 * Holds a crew's Name and two int properties, Supervisor and CrewType, each a bare number starting
 * at 0 that this class never checks against another record.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Crew record.
    /// </summary>
    public class Crew : BusinessEntity
    {
        private int _ID;
        private String _Name = String.Empty;
        private int _Supervisor;
        private int _CrewType;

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

        public int Supervisor
        {
            get { return _Supervisor; }
            set { _Supervisor = value; }
        }

        /// <summary>
        /// An int, not an instance of the CrewType class, so a crew holds only the number.
        /// </summary>
        public int CrewType
        {
            get { return _CrewType; }
            set { _CrewType = value; }
        }
    }
}
