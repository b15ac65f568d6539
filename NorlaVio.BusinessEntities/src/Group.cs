/*
 * Carries one group record as four get/set properties over private fields, derived from
 * BusinessEntity; each setter stores its value unchecked, so ints start at 0 and strings at null.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class Group : BusinessEntity
    {
        private int _ID;
        private string _GroupDesc;
        /// <summary>
        /// Kept as text, not as a colour type, and nothing here parses it.
        /// </summary>
        private string _GroupColour;
        private int _TillID;

        public int ID
        {
            get { return _ID; }
            set {_ID = value; }
        }
        public string GroupDesc
        {
            get { return _GroupDesc; }
            set { _GroupDesc = value; }
        }
        public string GroupColour
        {
            get { return _GroupColour; }
            set { _GroupColour = value; }
        }
        public int TillID
        {
            get { return _TillID; }
            set { _TillID = value; }
        }
        

    }
}
