/*
 * Holds one source row, an int ID and a description that starts null, as get/set properties
 * derived from BusinessEntity.
 */
using BrideRa.BusinessTier.BusinessEntities;


namespace NorlaVio.BusinessEntities
{ 
    public class JobSource : BusinessEntity
    {
        private int _ID;
        private string _Description;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        

    }
}
