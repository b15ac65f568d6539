/*
 * Extends User with a customer code, notes, four phone slots and an address. Each phone and
 * address getter creates an empty object the first time it is read, so callers can write to fields
 * such as HomePhone.Number without a null check.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    public class Customer : User
    {
        private string _CustomerCode;
        public string CustomerCode
        {
            get { return _CustomerCode; }
            set { _CustomerCode = value; }
        }

        private Phone _HomePhone;
        public Phone HomePhone
        {
            // Because reading creates a blank Phone, a null test never shows that a number is
            // missing; check Number instead.
            get
            {
                if (_HomePhone == null)
                {
                    _HomePhone = new Phone();
                }
                return _HomePhone;
            }
            // Assigning null is allowed, but the next read replaces it with a fresh empty Phone.
            set { _HomePhone = value; }
        }

        private Phone _WorkPhone;
        public Phone WorkPhone
        {
            get
            {
                if (_WorkPhone == null)
                {
                    // A new Phone's PhoneType defaults to Home, the enum's first member, and the
                    // same holds for Mobile and Fax unless the caller sets it.
                    _WorkPhone = new Phone();
                }
                return _WorkPhone;
            }
            set { _WorkPhone = value; }
        }

        private Phone _Mobile;
        public Phone Mobile
        {
            get
            {
                if (_Mobile == null)
                {
                    _Mobile = new Phone();
                }
                return _Mobile;
            }
            set { _Mobile = value; }
        }

        private Phone _Fax;
        public Phone Fax
        {
            get
            {
                if (_Fax == null)
                {
                    _Fax = new Phone();
                }
                return _Fax;
            }
            set { _Fax = value; }
        }

        private Address _Address;
        public Address Address
        {
            get
            {
                if (_Address == null)
                {
                    // Address is created the same way, so this property never returns null either.
                    _Address = new Address();
                }
                return _Address;
            }
            set { _Address = value; }
        }

        private string _Notes;
        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }


    }
}
