/*
 * Holds one cause row, an int ID with a cause code and description, as get/set properties derived
 * from BusinessEntity; the strings start null and nothing checks codes for duplicates.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class JobCauses : BusinessEntity
    {
        private int _ID;
        private string _CauseCode;
        private string _Description;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string CauseCode
        {
            get { return _CauseCode; }
            set { _CauseCode = value; }
        }
        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        

    }
}
