/*
 * Maps one day number of a roster template to a shift by ID. RosterTemplateID and ShiftID are
 * plain ints, and DayNum has no range check, so a day number outside the template's Duration, or
 * zero, is stored as given.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for RosterDay
    /// </summary>
    public class RosterDay : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _RosterTemplateID = 0;
        public int RosterTemplateID
        {
            get { return _RosterTemplateID; }
            set { _RosterTemplateID = value; }
        }

        private int _DayNum = 0;
        public int DayNum
        {
            get { return _DayNum; }
            set { _DayNum = value; }
        }

        private int _ShiftID = 0;
        public int ShiftID
        {
            get { return _ShiftID; }
            set { _ShiftID = value; }
        }

        public RosterDay() { }
    }
    
    
}
