/*
 * Carries an employee record: identity codes, names, dates of birth, start and end, an active
 * flag, security level and permissions, a cost rate and eight charge rates, and links to crew,
 * department and supervisor. It also holds contact and address details, next of kin, medical notes
 * and a photo. Apart from FullName, which joins the two name fields on each read, every property
 * stores and returns a private field with no validation. Rules such as EndDate following
 * StartDate, Active agreeing with EndDate, or Email being well formed are not enforced here. A
 * fresh instance holds zeros, false, DateTime.MinValue and nulls.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using System.Drawing;
    
    public class Employee : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        /// <summary>
        /// ID and OldEIN are separate ints, and nothing here maps one to the other. A lookup by
        /// either must name the field it means, and both default to 0.
        /// </summary>
        private int _ID;
        private int _OldEIN;
        /// <summary>
        /// EmpCode is text, so codes containing letters or leading zeros keep their exact form.
        /// </summary>
        private string _EmpCode;
        /// <summary>
        /// RoleID is an int code that this class never resolves or checks.
        /// </summary>
        private int _RoleID;
        /// <summary>
        /// Surname and FirstNames default to null and feed FullName. Any change to either is
        /// reflected the next time FullName is read.
        /// </summary>
        private string _Surname;
        private string _FirstNames;
        /// <summary>
        /// AKA is a separate free-text name. It plays no part in FullName.
        /// </summary>
        private string _AKA;
        /// <summary>
        /// Sex is free text rather than an enum or bool, so nothing limits which strings are
        /// stored.
        /// </summary>
        private string _Sex;
        /// <summary>
        /// DoB, StartDate and EndDate default to DateTime.MinValue. No property orders them, so a
        /// record can end before it starts or carry a birth date after the start date.
        /// </summary>
        private System.DateTime _DoB;
        private System.DateTime _StartDate;
        private System.DateTime _EndDate;
        /// <summary>
        /// Active defaults to false, so a newly constructed employee reads as inactive until a
        /// caller sets it. No property ties it to EndDate, which allows an active record with an
        /// end date or an inactive one without.
        /// </summary>
        private bool _Active;
        private string _Password;
        /// <summary>
        /// SecurityLevel is an int, and Permissions is a separate typed value. Neither is derived
        /// from the other in this class.
        /// </summary>
        private int _SecurityLevel;
        /// <summary>
        /// CostRate and the eight ChargeRate fields are independent decimals defaulting to 0. Which
        /// charge rate applies to which work is decided outside this class, and setting one leaves
        /// the others unchanged.
        /// </summary>
        private decimal _CostRate;
        /// <summary>
        /// Crew, Department and Supervisor are int references. DailyReport holds Crew as a string,
        /// so moving a crew value between the two classes needs a conversion.
        /// </summary>
        private int _Crew;
        private int _Department;
        private int _Supervisor;
        /// <summary>
        /// Email, Mobile, Home and the social handles default to null and are stored without any
        /// format check.
        /// </summary>
        private string _Email;
        private string _Mobile;
        private string _Home;
        private string _Skype;
        private string _Twitter;
        private string _Facebook;
        private string _LinkedIn;
        /// <summary>
        /// Street and postal addresses are separate sets of three strings. Nothing copies one set
        /// to the other when they are the same.
        /// </summary>
        private string _Address;
        private string _Suburb;
        private string _PostCode;
        /// <summary>
        /// TerminationReason is independent text. It is neither cleared nor required when Active or
        /// EndDate changes.
        /// </summary>
        private string _TerminationReason;
        private string _PostalAddress;
        private string _PostalSuburb;
        private string _PostalPostCode;
        /// <summary>
        /// Next-of-kin details are plain strings with no link to any other Employee record.
        /// </summary>
        private string _NextOfKin;
        private string _KinRelationship;
        private string _KinHome;
        private string _KinMobile;
        private string _KinWork;
        private string _KinAddress;
        /// <summary>
        /// Doctor, Dentist, HealthInsurance, Allergies and Medications are plain strings defaulting
        /// to null and are stored as given.
        /// </summary>
        private string _Doctor;
        private string _Dentist;
        private string _HealthInsurance;
        private string _Allergies;
        private string _Medications;
        private decimal _ChargeRate1;
        private decimal _ChargeRate2;
        private decimal _ChargeRate3;
        private decimal _ChargeRate4;
        private decimal _ChargeRate5;
        private decimal _ChargeRate6;
        private decimal _ChargeRate7;
        private decimal _ChargeRate8;
        /// <summary>
        /// Permissions stays at the default of its type until assigned. This class does not set it
        /// from SecurityLevel or RoleID.
        /// </summary>
        private NorlaVio.BusinessEntities.Constants.Permissions _Permissions;
        /// <summary>
        /// Photo holds a System.Drawing.Image reference and is null until assigned.
        /// </summary>
        private System.Drawing.Image _Photo;
        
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
        
        public int OldEIN
        {
            get
            {
                return _OldEIN;
            }
            set
            {
                _OldEIN = value;
            }
        }
        
        public string EmpCode
        {
            get
            {
                return _EmpCode;
            }
            set
            {
                _EmpCode = value;
            }
        }
        
        public int RoleID
        {
            get
            {
                return _RoleID;
            }
            set
            {
                _RoleID = value;
            }
        }
        
        public string Surname
        {
            get
            {
                return _Surname;
            }
            set
            {
                _Surname = value;
            }
        }
        
        public string FirstNames
        {
            get
            {
                return _FirstNames;
            }
            set
            {
                _FirstNames = value;
            }
        }
        
        /// <summary>
        /// FullName has no setter and no backing field; each read joins FirstNames, one space and
        /// Surname, so X and Y give "X Y". String concatenation treats null as empty, so a null
        /// Surname yields "X " with a trailing space, and two nulls yield a single space.
        /// </summary>
        public string FullName
        {
            get
            {
                return _FirstNames + " " + _Surname;
            }
        }
        
        public string AKA
        {
            get
            {
                return _AKA;
            }
            set
            {
                _AKA = value;
            }
        }
        
        public string Sex
        {
            get
            {
                return _Sex;
            }
            set
            {
                _Sex = value;
            }
        }
        
        public System.DateTime DoB
        {
            get
            {
                return _DoB;
            }
            set
            {
                _DoB = value;
            }
        }
        
        public System.DateTime StartDate
        {
            get
            {
                return _StartDate;
            }
            set
            {
                _StartDate = value;
            }
        }
        
        public System.DateTime EndDate
        {
            get
            {
                return _EndDate;
            }
            set
            {
                _EndDate = value;
            }
        }
        
        /// <summary>
        /// Reading Active returns only the stored flag. It is not worked out from StartDate or
        /// EndDate and today's date.
        /// </summary>
        public bool Active
        {
            get
            {
                return _Active;
            }
            set
            {
                _Active = value;
            }
        }
        
        public string Password
        {
            get
            {
                return _Password;
            }
            set
            {
                _Password = value;
            }
        }
        
        public int SecurityLevel
        {
            get
            {
                return _SecurityLevel;
            }
            set
            {
                _SecurityLevel = value;
            }
        }
        
        public decimal CostRate
        {
            get
            {
                return _CostRate;
            }
            set
            {
                _CostRate = value;
            }
        }
        
        public int Crew
        {
            get
            {
                return _Crew;
            }
            set
            {
                _Crew = value;
            }
        }
        
        public int Department
        {
            get
            {
                return _Department;
            }
            set
            {
                _Department = value;
            }
        }
        
        public int Supervisor
        {
            get
            {
                return _Supervisor;
            }
            set
            {
                _Supervisor = value;
            }
        }
        
        public string Email
        {
            get
            {
                return _Email;
            }
            set
            {
                _Email = value;
            }
        }
        
        public string Mobile
        {
            get
            {
                return _Mobile;
            }
            set
            {
                _Mobile = value;
            }
        }
        
        public string Home
        {
            get
            {
                return _Home;
            }
            set
            {
                _Home = value;
            }
        }
        
        public string Skype
        {
            get
            {
                return _Skype;
            }
            set
            {
                _Skype = value;
            }
        }
        
        public string Twitter
        {
            get
            {
                return _Twitter;
            }
            set
            {
                _Twitter = value;
            }
        }
        
        public string Facebook
        {
            get
            {
                return _Facebook;
            }
            set
            {
                _Facebook = value;
            }
        }
        
        public string LinkedIn
        {
            get
            {
                return _LinkedIn;
            }
            set
            {
                _LinkedIn = value;
            }
        }
        
        public string Address
        {
            get
            {
                return _Address;
            }
            set
            {
                _Address = value;
            }
        }
        
        public string Suburb
        {
            get
            {
                return _Suburb;
            }
            set
            {
                _Suburb = value;
            }
        }
        
        public string PostCode
        {
            get
            {
                return _PostCode;
            }
            set
            {
                _PostCode = value;
            }
        }
        
        public string TerminationReason
        {
            get
            {
                return _TerminationReason;
            }
            set
            {
                _TerminationReason = value;
            }
        }
        
        public string PostalAddress
        {
            get
            {
                return _PostalAddress;
            }
            set
            {
                _PostalAddress = value;
            }
        }
        
        public string PostalSuburb
        {
            get
            {
                return _PostalSuburb;
            }
            set
            {
                _PostalSuburb = value;
            }
        }
        
        public string PostalPostCode
        {
            get
            {
                return _PostalPostCode;
            }
            set
            {
                _PostalPostCode = value;
            }
        }
        
        public string NextOfKin
        {
            get
            {
                return _NextOfKin;
            }
            set
            {
                _NextOfKin = value;
            }
        }
        
        public string KinRelationship
        {
            get
            {
                return _KinRelationship;
            }
            set
            {
                _KinRelationship = value;
            }
        }
        
        public string KinHome
        {
            get
            {
                return _KinHome;
            }
            set
            {
                _KinHome = value;
            }
        }
        
        public string KinMobile
        {
            get
            {
                return _KinMobile;
            }
            set
            {
                _KinMobile = value;
            }
        }
        
        public string KinWork
        {
            get
            {
                return _KinWork;
            }
            set
            {
                _KinWork = value;
            }
        }
        
        public string KinAddress
        {
            get
            {
                return _KinAddress;
            }
            set
            {
                _KinAddress = value;
            }
        }
        
        public string Doctor
        {
            get
            {
                return _Doctor;
            }
            set
            {
                _Doctor = value;
            }
        }
        
        public string Dentist
        {
            get
            {
                return _Dentist;
            }
            set
            {
                _Dentist = value;
            }
        }
        
        public string HealthInsurance
        {
            get
            {
                return _HealthInsurance;
            }
            set
            {
                _HealthInsurance = value;
            }
        }
        
        public string Allergies
        {
            get
            {
                return _Allergies;
            }
            set
            {
                _Allergies = value;
            }
        }
        
        public string Medications
        {
            get
            {
                return _Medications;
            }
            set
            {
                _Medications = value;
            }
        }
        
        public decimal ChargeRate1
        {
            get
            {
                return _ChargeRate1;
            }
            set
            {
                _ChargeRate1 = value;
            }
        }
        
        public decimal ChargeRate2
        {
            get
            {
                return _ChargeRate2;
            }
            set
            {
                _ChargeRate2 = value;
            }
        }
        
        public decimal ChargeRate3
        {
            get
            {
                return _ChargeRate3;
            }
            set
            {
                _ChargeRate3 = value;
            }
        }
        
        public decimal ChargeRate4
        {
            get
            {
                return _ChargeRate4;
            }
            set
            {
                _ChargeRate4 = value;
            }
        }
        
        public decimal ChargeRate5
        {
            get
            {
                return _ChargeRate5;
            }
            set
            {
                _ChargeRate5 = value;
            }
        }
        
        public decimal ChargeRate6
        {
            get
            {
                return _ChargeRate6;
            }
            set
            {
                _ChargeRate6 = value;
            }
        }
        
        public decimal ChargeRate7
        {
            get
            {
                return _ChargeRate7;
            }
            set
            {
                _ChargeRate7 = value;
            }
        }
        
        public decimal ChargeRate8
        {
            get
            {
                return _ChargeRate8;
            }
            set
            {
                _ChargeRate8 = value;
            }
        }
        
        /// <summary>
        /// Setting Permissions does not alter SecurityLevel or RoleID, so the three can disagree
        /// unless the caller keeps them aligned.
        /// </summary>
        public NorlaVio.BusinessEntities.Constants.Permissions Permissions
        {
            get
            {
                return _Permissions;
            }
            set
            {
                _Permissions = value;
            }
        }
        
        /// <summary>
        /// The setter stores the given reference, so the caller and this entity share one image
        /// object. Replacing Photo drops the reference to the previous image without disposing it.
        /// </summary>
        public System.Drawing.Image Photo
        {
            get
            {
                return _Photo;
            }
            set
            {
                _Photo = value;
            }
        }
    }
}
