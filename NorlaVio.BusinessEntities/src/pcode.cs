/*
 * Holds an ID with Pcode, Locality and State strings as plain get/set properties over private
 * fields; the strings are null until set and no setter checks format or length.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class pcode: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        
        private string _Pcode;
        public string Pcode
        {
            get { return _Pcode; }
            set { _Pcode = value; }
        }

        private string _Locality;
        public string Locality
        {
            get { return _Locality; }
            set { _Locality = value; }
        }

        private string _State;
        public string State
        {
            get { return _State; }
            set { _State = value; }
        }

    }
}
