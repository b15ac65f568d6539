/*
 * Holds one invoice status row, an int ID with code and description strings, as get/set properties
 * derived from BusinessEntity; both strings start null and nothing here keeps codes unique.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class InvoiceStatu : BusinessEntity
    {
        private int _ID;
        private string _StatusCode;
        private string _StatusDescription;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string StatusCode
        {
            get { return _StatusCode; }
            set { _StatusCode = value; }
        }
        public string StatusDescription
        {
            get { return _StatusDescription; }
            set { _StatusDescription = value; }
        }
        

    }
}
