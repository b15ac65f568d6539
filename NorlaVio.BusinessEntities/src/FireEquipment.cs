/*
 * Describes one item of fire equipment: its type, location, size, rating, a LOC flag, last and
 * next pressure test dates, service level and condition, plus a ParentID reference. Every property
 * stores its value as given. The next test date is not worked out from the last one, and no
 * property is checked against another.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class FireEquipment : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// ParentID defaults to 0. This class does not check that it names an existing record or
        /// that it differs from ID.
        /// </summary>
        private int _ParentID;
        private string _FireType;
        private string _Location;
        /// <summary>
        /// Size and Rating are strings, so units or grades are kept as entered rather than as
        /// numbers.
        /// </summary>
        private string _Size;
        private string _Rating;
        /// <summary>
        /// LOC defaults to false.
        /// </summary>
        private bool _LOC;
        /// <summary>
        /// LastPressureTest and NextPressureTest both default to DateTime.MinValue, and nothing
        /// requires the next test to be later. Setting the last test date leaves NextPressureTest
        /// at MinValue until a caller assigns it.
        /// </summary>
        private System.DateTime _LastPressureTest;
        private System.DateTime _NextPressureTest;
        /// <summary>
        /// ServiceLevel and Condition are free text with no list of allowed values.
        /// </summary>
        private string _ServiceLevel;
        private string _Condition;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public int ParentID
        {
            get
            {
                return _ParentID;
            }
            set
            {
                _ParentID = value;
            }
        }
        
        public string FireType
        {
            get
            {
                return _FireType;
            }
            set
            {
                _FireType = value;
            }
        }
        
        public string Location
        {
            get
            {
                return _Location;
            }
            set
            {
                _Location = value;
            }
        }
        
        public string Size
        {
            get
            {
                return _Size;
            }
            set
            {
                _Size = value;
            }
        }
        
        public string Rating
        {
            get
            {
                return _Rating;
            }
            set
            {
                _Rating = value;
            }
        }
        
        public bool LOC
        {
            get
            {
                return _LOC;
            }
            set
            {
                _LOC = value;
            }
        }
        
        public System.DateTime LastPressureTest
        {
            get
            {
                return _LastPressureTest;
            }
            set
            {
                _LastPressureTest = value;
            }
        }
        
        public System.DateTime NextPressureTest
        {
            get
            {
                return _NextPressureTest;
            }
            set
            {
                _NextPressureTest = value;
            }
        }
        
        public string ServiceLevel
        {
            get
            {
                return _ServiceLevel;
            }
            set
            {
                _ServiceLevel = value;
            }
        }
        
        public string Condition
        {
            get
            {
                return _Condition;
            }
            set
            {
                _Condition = value;
            }
        }
    }
}
