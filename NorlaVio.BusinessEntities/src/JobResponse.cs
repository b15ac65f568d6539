/*
 * Holds one response option, an int ID with a name, a decimal duration and a tag string, as plain
 * get/set properties derived from BusinessEntity.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class JobResponse : BusinessEntity
    {
        private int _ID;
        private string _ResponseName;
        /// <summary>
        /// A decimal, so a fractional value such as 1.5 is kept exactly; the unit is not fixed
        /// here.
        /// </summary>
        private decimal _ResponseDuration;
        private string _ResponseTag;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string ResponseName
        {
            get { return _ResponseName; }
            set { _ResponseName = value; }
        }
        public decimal ResponseDuration
        {
            get { return _ResponseDuration; }
            set { _ResponseDuration = value; }
        }
        public string ResponseTag
        {
            get { return _ResponseTag; }
            set { _ResponseTag = value; }
        }
        

    }
}
