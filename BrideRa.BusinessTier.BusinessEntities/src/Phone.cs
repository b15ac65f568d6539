/*
 * Holds a phone number together with its type and a silent flag; a new instance has type Home, a
 * null Number and IsSilent set to false.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    public class Phone : BusinessEntity
    {
        private PhoneType _PhoneType;
        public PhoneType PhoneType
        {
            get { return _PhoneType; }
            set { _PhoneType = value; }
        }

        private string _Number;
        public string Number
        {
            get { return _Number; }
            set { _Number = value; }
        }

        private bool _IsSilent;
        public bool IsSilent
        {
            get { return _IsSilent; }
            set { _IsSilent = value; }
        }
    }
}
