/*
 * Holds one unit of measure as an ID, a code and a description, all stored as given with no
 * validation.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class UOM : BusinessEntity
    {
        private int _ID;
        private string _UOMCode;
        private string _UOMDescrip;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string UOMCode
        {
            set { _UOMCode = value; }
            get { return _UOMCode; }
        }
        public string UOMDescrip
        {
            set { _UOMDescrip = value; }
            get { return _UOMDescrip; }
        }

    }
}
