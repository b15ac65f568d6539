/*
 * Holds one equipment record as a bag of settable fields, and owns an optional photo image that
 * has to be released. Every public property reads and writes its own backing field directly, with
 * no validation, no derived values and no link between properties. Unset dates read back as
 * DateTime.MinValue, unset strings as empty and unset numbers as zero, apart from three flags that
 * start true. The only lifetime logic is the Dispose pattern, which releases the photo on an
 * explicit Dispose call and does nothing from the finalizer.
 */
using System;
using System.Drawing;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Implements IDisposable only because it may hold a System.Drawing.Image in _Photo. Every
    /// other field is a plain value or string and needs no cleanup.
    /// </summary>
    public class Equipment : BusinessEntity, IDisposable
    {
        #region "Member Variables"

        /// <summary>
        /// Starts at 0 until a caller assigns it. Nothing in this class tells a new record apart
        /// from a stored one other than this value.
        /// </summary>
        private int _ID;
        /// <summary>
        /// Defaults to 0. Nothing here checks that it refers to another record or that it differs
        /// from _ID.
        /// </summary>
        private int _ParentID;
        /// <summary>
        /// String fields start as string.Empty so a freshly built object never returns null. The
        /// setters still accept null, so after assignment a null can come back.
        /// </summary>
        private string _PlantID=string.Empty;
        private string _SerialNum=string.Empty;
        /// <summary>
        /// Integer identifiers and codes have no initializer and start at 0. No range or existence
        /// check is made on any of them.
        /// </summary>
        private int _CustomerID;
        private int _ClientID;
        private string _Descrip=string.Empty;
        private string _Brand=string.Empty;
        private string _Model=string.Empty;
        /// <summary>
        /// These integer codes are stored as given. Any mapping from the number to a meaning lives
        /// outside this class.
        /// </summary>
        private int _EquipStatus;
        private int _EquipType;
        private int _EquipCategory;
        private int _EquipGroup;
        private int _Department;
        private int _Capacity;
        private int _ShiftProductionTarget;
        private int _YearProductionTarget;
        /// <summary>
        /// 0.0M equals the default decimal zero numerically, but it carries one decimal place. It
        /// prints as "0.0" rather than "0" until it is overwritten.
        /// </summary>
        private decimal _ShiftHourTarget=0.0M;
        private decimal _YearHourTarget=0.0M;
        private int _Location;
        private Boolean _EquipBookmark;
        /// <summary>
        /// Kept as a string, so any text can be stored. It is never parsed into a year here.
        /// </summary>
        private string _YearManufactured=string.Empty;
        /// <summary>
        /// (DateTime?)null is boxed to a null object, which selects the Convert.ToDateTime(object)
        /// overload. That overload returns DateTime.MinValue for null, so every date field
        /// initialised this way starts as 0001-01-01 00:00:00.
        /// </summary>
        private DateTime _AcquireDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _DestroyDate=Convert.ToDateTime((DateTime?)null);
        private decimal _PurchaseValue=0.0M;
        private decimal _SaleValue=0.0M;
        private string _GLCode=string.Empty;
        private string _CostCentre=string.Empty;
        private string _SubAccount=string.Empty;
        /// <summary>
        /// Starts true, unlike most flags, so a new record counts as active until told otherwise.
        /// </summary>
        private bool _Active=true;
        /// <summary>
        /// Both of these flags also default to true.
        /// </summary>
        private bool _IncludeInReports=true;
        private bool _IncludeInProjectAssets=true;
        /// <summary>
        /// Explicitly false, which is the same as the default for bool.
        /// </summary>
        private bool _IsVehicle=false;
        private int _SupplierCode;
        private string _SupplierInvoice=string.Empty;
        private DateTime _SupplierInvDate=Convert.ToDateTime((DateTime?)null);
        private int _WarrantyDuration;
        private DateTime _WarrantyExpireDate=Convert.ToDateTime((DateTime?)null);
        private int _WarrantyType;
        private string _LastJobNum=string.Empty;
        private DateTime _LastContact=Convert.ToDateTime((DateTime?)null);
        private DateTime _NextContact=Convert.ToDateTime((DateTime?)null);
        private DateTime _InspectionDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _CertificationDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _InsuranceDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _TestDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _ComplianceDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _ServiceDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _LastServiced=Convert.ToDateTime((DateTime?)null);
        /// <summary>
        /// Coordinates are free text. No numeric parsing or range check happens, and the field name
        /// is used as spelled.
        /// </summary>
        private string _Longtitude=string.Empty;
        private string _Latitude=string.Empty;
        private string _VIN=string.Empty;
        private string _EngineNum=string.Empty;
        private DateTime _RegoDate=Convert.ToDateTime((DateTime?)null);
        private DateTime _PermitDate=Convert.ToDateTime((DateTime?)null);
        private string _RegoNum=string.Empty;
        /// <summary>
        /// Meter readings are decimals starting at 0.0M. They are not compared against the interval
        /// or last-serviced values anywhere in this class.
        /// </summary>
        private decimal _CurrentHours=0.0M;
        private decimal _CurrentKilometres=0.0M;
        /// <summary>
        /// Interval values default to 0. No rule here ties a zero interval to any particular
        /// behaviour.
        /// </summary>
        private int _MaintIntervalMonth;
        private int _MaintIntervalHours;
        private int _MaintIntervalKilometres;
        /// <summary>
        /// Holds a DateTime despite the name, and starts at DateTime.MinValue like the other dates.
        /// </summary>
        private DateTime _LastServicedMonths=Convert.ToDateTime((DateTime?)null);
        private decimal _LastServicedHours=0.0M;
        private decimal _LastServicedKilometres=0.0M;
        /// <summary>
        /// Eight independent rate slots, all starting at 0.0M. No slot is chosen or combined by
        /// this class.
        /// </summary>
        private decimal _ChargeRate1=0.0M;
        private decimal _ChargeRate2=0.0M;
        private decimal  _ChargeRate3=0.0M;
        private decimal  _ChargeRate4=0.0M;
        private decimal  _ChargeRate5=0.0M;
        private decimal _ChargeRate6=0.0M;
        private decimal _ChargeRate7=0.0M;
        private decimal _ChargeRate8=0.0M;
        /// <summary>
        /// Weight and dimension values are stored independently. No relation such as gross against
        /// tare or min against max is kept.
        /// </summary>
        private decimal _WeightGross=0.0M;
        private decimal _WeightTare=0.0M;
        private decimal _HeightMin=0.0M;
        private decimal _HeightMax=0.0M;
        private decimal _WidthMin=0.0M;
        private decimal _WidthMax= 0.0M;
        private decimal _LengthMin=0.0M;
        private decimal _LengthMax=0.0M;
        private int _IssuedTo;
        /// <summary>
        /// Totals are whatever a caller assigns. They are not summed from any other field here.
        /// </summary>
        private decimal _TotalCosts=0.0M;
        private decimal _TotalSales=0.0M;
        private string _Address=string.Empty;
        private string _Suburb=string.Empty;
        private string _State=string.Empty;
        private string _PostCode=string.Empty;
        /// <summary>
        /// No initializer, so it starts false.
        /// </summary>
        private bool _InstallCheckList;
        private string _Notes=string.Empty;
        private string _Comments=string.Empty;
        /// <summary>
        /// The only field Dispose(bool) touches. It stays null until a caller assigns an image
        /// through Photo.
        /// </summary>
        private System.Drawing.Image _Photo;
        private string _UpdateUser=string.Empty;
        /// <summary>
        /// Starts at DateTime.MinValue. Neither it nor _UpdateUser is stamped automatically when
        /// other properties change.
        /// </summary>
        private DateTime _Updated=Convert.ToDateTime((DateTime?)null);

        #endregion

        #region "Lifetime"

        /// <summary>
        /// Calls Dispose(true) so the photo is released now. It then suppresses finalization,
        /// because the finalizer would find nothing more to do.
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// With disposing true it disposes the photo and nulls the field. A second Dispose call
        /// therefore sees null and does nothing. With disposing false nothing runs, because the
        /// Image is a managed object that may already have been finalized by then.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                // The null check covers both records that never had a photo and repeat calls to
                // Dispose.
                if (_Photo != null)
                {
                    _Photo.Dispose();
                    // Clearing the reference means a later read of Photo returns null instead of a
                    // disposed Image.
                    _Photo = null;
                }
            }
        }


        /// <summary>
        /// It passes false, so no managed object is touched on the finalizer thread. In this class
        /// that means the finalizer releases nothing itself.
        /// </summary>
        ~Equipment()
        {
            // This will be called  if the calling code neglected to
            // call Dispose on this object.
            Dispose(false);

        }

        #endregion

        #region "Public Properties"

        /// <summary>
        /// This and every property below is a direct get/set on its backing field. Nothing is
        /// validated, nothing raises change notification, and nothing updates any other field.
        /// </summary>
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int ParentID
        {
            get { return _ParentID; }
            set { _ParentID = value; }
        }

        public string PlantID
        {
            get { return _PlantID; }
            set { _PlantID = value; }
        }

        public string SerialNum
        {
            get { return _SerialNum; }
            set { _SerialNum = value; }
        }

        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        public int ClientID
        {
            get { return _ClientID; }
            set { _ClientID = value; }
        }

        public string Descrip
        {
            get { return _Descrip; }
            set { _Descrip = value; }
        }

        public string Brand
        {
            get { return _Brand; }
            set { _Brand = value; }
        }

        public string Model
        {
            get { return _Model; }
            set { _Model = value; }
        }

        public int EquipStatus
        {
            get { return _EquipStatus; }
            set { _EquipStatus = value; }
        }

        public int EquipType
        {
            get { return _EquipType; }
            set { _EquipType = value; }
        }

        public int EquipCategory
        {
            get { return _EquipCategory; }
            set { _EquipCategory = value; }
        }

        public int EquipGroup
        {
            get { return _EquipGroup; }
            set { _EquipGroup = value; }
        }

        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        public int Capacity
        {
            get { return _Capacity; }
            set { _Capacity = value; }
        }

        public int ShiftProductionTarget
        {
            get { return _ShiftProductionTarget; }
            set { _ShiftProductionTarget = value; }
        }

        public int YearProductionTarget
        {
            get { return _YearProductionTarget; }
            set { _YearProductionTarget = value; }
        }

        public decimal ShiftHourTarget
        {
            get { return _ShiftHourTarget; }
            set { _ShiftHourTarget = value; }
        }

        public decimal YearHourTarget
        {
            get { return _YearHourTarget; }
            set { _YearHourTarget = value; }
        }

        public int Location
        {
            get { return _Location; }
            set { _Location = value; }
        }

        /// <summary>
        /// Boolean and bool are the same type, so the mixed spellings across these properties make
        /// no difference.
        /// </summary>
        public Boolean EquipBookmark
        {
            get { return _EquipBookmark; }
            set { _EquipBookmark = value; }
        }

        public string YearManufactured
        {
            get { return _YearManufactured; }
            set { _YearManufactured = value; }
        }

        /// <summary>
        /// An acquire date that was never set reads back as DateTime.MinValue. Comparing with that
        /// value is how "no date" can be told apart from a real date on this object.
        /// </summary>
        public DateTime AcquireDate
        {
            get { return _AcquireDate; }
            set { _AcquireDate = value; }
        }

        /// <summary>
        /// Independent of AcquireDate. No order between the two dates is enforced.
        /// </summary>
        public DateTime DestroyDate
        {
            get { return _DestroyDate; }
            set { _DestroyDate = value; }
        }

        public decimal PurchaseValue
        {
            get { return _PurchaseValue; }
            set { _PurchaseValue = value; }
        }

        public decimal SaleValue
        {
            get { return _SaleValue; }
            set { _SaleValue = value; }
        }

        public string GLCode
        {
            get { return _GLCode; }
            set { _GLCode = value; }
        }

        public string CostCentre
        {
            get { return _CostCentre; }
            set { _CostCentre = value; }
        }

        public string SubAccount
        {
            get { return _SubAccount; }
            set { _SubAccount = value; }
        }

        /// <summary>
        /// Defaults to true through _Active.
        /// </summary>
        public Boolean Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        public bool IncludeInReports
        {
            get { return _IncludeInReports; }
            set { _IncludeInReports = value; }
        }

        public Boolean IncludeInProjectAssets
        {
            get { return _IncludeInProjectAssets; }
            set { _IncludeInProjectAssets = value; }
        }

        public bool IsVehicle
        {
            get { return _IsVehicle; }
            set { _IsVehicle = value; }
        }

        public int SupplierCode
        {
            get { return _SupplierCode; }
            set { _SupplierCode = value; }
        }

        public string SupplierInvoice
        {
            get { return _SupplierInvoice; }
            set { _SupplierInvoice = value; }
        }

        public DateTime SupplierInvDate
        {
            get { return _SupplierInvDate; }
            set { _SupplierInvDate = value; }
        }

        /// <summary>
        /// Setting the duration does not compute WarrantyExpireDate, and setting the expiry date
        /// does not change the duration. Callers must keep both consistent themselves.
        /// </summary>
        public int WarrantyDuration
        {
            get { return _WarrantyDuration; }
            set { _WarrantyDuration = value; }
        }

        public DateTime WarrantyExpireDate
        {
            get { return _WarrantyExpireDate; }
            set { _WarrantyExpireDate = value; }
        }

        public int WarrantyType
        {
            get { return _WarrantyType; }
            set { _WarrantyType = value; }
        }

        public string LastJobNum
        {
            get { return _LastJobNum; }
            set { _LastJobNum = value; }
        }

        public DateTime LastContact
        {
            get { return _LastContact; }
            set { _LastContact = value; }
        }

        public DateTime NextContact
        {
            get { return _NextContact; }
            set { _NextContact = value; }
        }

        /// <summary>
        /// Each of these dates starts at DateTime.MinValue and is only a stored value. No due-date
        /// logic runs here.
        /// </summary>
        public DateTime InspectionDate
        {
            get { return _InspectionDate; }
            set { _InspectionDate = value; }
        }

        public DateTime CertificationDate
        {
            get { return _CertificationDate; }
            set { _CertificationDate = value; }
        }

        public DateTime InsuranceDate
        {
            get { return _InsuranceDate; }
            set { _InsuranceDate = value; }
        }

        public DateTime TestDate
        {
            get { return _TestDate; }
            set { _TestDate = value; }
        }

        public DateTime ComplianceDate
        {
            get { return _ComplianceDate; }
            set { _ComplianceDate = value; }
        }

        public DateTime ServiceDate
        {
            get { return _ServiceDate; }
            set { _ServiceDate = value; }
        }

        /// <summary>
        /// Separate from ServiceDate and LastServicedMonths. Changing one leaves the others as they
        /// were.
        /// </summary>
        public DateTime LastServiced
        {
            get { return _LastServiced; }
            set { _LastServiced = value; }
        }

        public string Longtitude
        {
            get { return _Longtitude; }
            set { _Longtitude = value; }
        }

        public string Latitude
        {
            get { return _Latitude; }
            set { _Latitude = value; }
        }

        public string VIN
        {
            get { return _VIN; }
            set { _VIN = value; }
        }

        public string EngineNum
        {
            get { return _EngineNum; }
            set { _EngineNum = value; }
        }

        public DateTime RegoDate
        {
            get { return _RegoDate; }
            set { _RegoDate = value; }
        }

        public DateTime PermitDate
        {
            get { return _PermitDate; }
            set { _PermitDate = value; }
        }

        public string RegoNum
        {
            get { return _RegoNum; }
            set { _RegoNum = value; }
        }

        /// <summary>
        /// For example, with CurrentHours 1250, LastServicedHours 1000 and MaintIntervalHours 250,
        /// this class itself reports nothing as due. Any such sum happens in callers.
        /// </summary>
        public decimal CurrentHours
        {
            get { return _CurrentHours; }
            set { _CurrentHours = value; }
        }

        public decimal CurrentKilometres
        {
            get { return _CurrentKilometres; }
            set { _CurrentKilometres = value; }
        }

        public int MaintIntervalMonth
        {
            get { return _MaintIntervalMonth; }
            set { _MaintIntervalMonth = value; }
        }

        public int MaintIntervalHours
        {
            get { return _MaintIntervalHours; }
            set { _MaintIntervalHours = value; }
        }

        public int MaintIntervalKilometres
        {
            get { return _MaintIntervalKilometres; }
            set { _MaintIntervalKilometres = value; }
        }

        /// <summary>
        /// Same DateTime.MinValue default as the other dates, whatever the name suggests.
        /// </summary>
        public DateTime LastServicedMonths
        {
            get { return _LastServicedMonths; }
            set { _LastServicedMonths = value; }
        }

        public decimal LastServicedHours
        {
            get { return _LastServicedHours; }
            set { _LastServicedHours = value; }
        }

        public decimal LastServicedKilometres
        {
            get { return _LastServicedKilometres; }
            set { _LastServicedKilometres = value; }
        }

        /// <summary>
        /// Each rate property maps one to one onto its own slot. Setting one has no effect on the
        /// others.
        /// </summary>
        public decimal ChargeRate1
        {
            get { return _ChargeRate1; }
            set { _ChargeRate1 = value; }
        }

        public decimal ChargeRate2
        {
            get { return _ChargeRate2; }
            set { _ChargeRate2 = value; }
        }

        public decimal ChargeRate3
        {
            get { return _ChargeRate3; }
            set { _ChargeRate3 = value; }
        }

        public decimal ChargeRate4
        {
            get { return _ChargeRate4; }
            set { _ChargeRate4 = value; }
        }

        public decimal ChargeRate5
        {
            get { return _ChargeRate5; }
            set { _ChargeRate5 = value; }
        }

        public decimal ChargeRate6
        {
            get { return _ChargeRate6; }
            set { _ChargeRate6 = value; }
        }

        public decimal ChargeRate7
        {
            get { return _ChargeRate7; }
            set { _ChargeRate7 = value; }
        }

        public decimal ChargeRate8
        {
            get { return _ChargeRate8; }
            set { _ChargeRate8 = value; }
        }

        /// <summary>
        /// Gross and tare are independent. A tare larger than gross is stored without complaint.
        /// </summary>
        public decimal WeightGross
        {
            get { return _WeightGross;}
            set {_WeightGross = value;}
        }
        public decimal WeightTare
        {
            get { return _WeightTare; }
            set { _WeightTare = value; }
        }

        /// <summary>
        /// Each min/max pair is two unrelated fields, so a caller may set the min above the max.
        /// </summary>
        public decimal HeightMin
        {
            get { return _HeightMin; }
            set { _HeightMin = value; }
        }

        public decimal HeightMax
        {
            get { return _HeightMax; }
            set { _HeightMax = value; }
        }

        public decimal WidthMin
        {
            get { return _WidthMin; }
            set { _WidthMin = value; }
        }

        public decimal WidthMax
        {
            get { return _WidthMax; }
            set { _WidthMax = value; }
        }

        public decimal LengthMin
        {
            get { return _LengthMin; }
            set { _LengthMin = value; }
        }

        public decimal LengthMax
        {
            get { return _LengthMax; }
            set { _LengthMax = value; }
        }

        /// <summary>
        /// Stored as an integer code defaulting to 0. It is not resolved to anything here.
        /// </summary>
        public int IssuedTo
        {
            get { return _IssuedTo; }
            set { _IssuedTo = value; }
        }

        /// <summary>
        /// Read back exactly as assigned. A default instance reports 0.0 for both totals.
        /// </summary>
        public decimal TotalCosts
        {
            get { return _TotalCosts; }
            set { _TotalCosts = value; }
        }

        public decimal TotalSales
        {
            get { return _TotalSales; }
            set { _TotalSales = value; }
        }

        /// <summary>
        /// Address parts are independent strings that start empty. No formatting or combining
        /// happens here.
        /// </summary>
        public string Address
        {
            get { return _Address; }
            set { _Address = value; }
        }

        public string Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }

        public string State
        {
            get { return _State; }
            set { _State = value; }
        }

        public string PostCode
        {
            get { return _PostCode; }
            set { _PostCode = value; }
        }

        /// <summary>
        /// Starts false, because its field has no initializer.
        /// </summary>
        public bool InstallCheckList
        {
            get { return _InstallCheckList; }
            set { _InstallCheckList = value; }
        }

        /// <summary>
        /// Notes and Comments are separate free-text fields, each starting empty.
        /// </summary>
        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        /// <summary>
        /// Must be set by the caller. This class does not record who changed a field.
        /// </summary>
        public string UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }

        /// <summary>
        /// Must also be set explicitly. It stays DateTime.MinValue on a new object.
        /// </summary>
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }

        /// <summary>
        /// The getter hands out the same Image instance this object will dispose. A caller that
        /// keeps that reference will hold a disposed image once Dispose has run. The setter
        /// replaces the reference without disposing the previous image, so the code that swaps
        /// images remains responsible for the old one.
        /// </summary>
        public System.Drawing.Image Photo
        {
            get { return _Photo; }
            set { _Photo = value; }
        }

        #endregion
    }
}
