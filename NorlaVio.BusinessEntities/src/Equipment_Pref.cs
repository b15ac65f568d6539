/*
 * Holds a single set of settings values on a BusinessEntity subclass: text such as TradingAs,
 * PlantPrefix and DefaultTab, day counts, on-off flags, integer options and two DateTime stamps.
 * Each property only reads or writes its own private field. As a result, no setting depends on
 * another inside this class, and properties can be assigned in any order.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class Equipment_Pref : BusinessEntity
    {
        public Equipment_Pref() : base() { } 

    
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private String _TradingAs = default(String);
		public String TradingAs
		{
			get { return _TradingAs;}
			set { _TradingAs= value; }
		}
		
		/// <summary>
		/// LastPlantID is kept as a String, so no numeric handling of it happens here.
		/// </summary>
		private String _LastPlantID = default(String);
		public String LastPlantID
		{
			get { return _LastPlantID;}
			set { _LastPlantID= value; }
		}
		
		private String _PlantPrefix = default(String);
		public String PlantPrefix
		{
			get { return _PlantPrefix;}
			set { _PlantPrefix= value; }
		}
		
		/// <summary>
		/// An unset DateTime field reads as DateTime.MinValue until it is assigned.
		/// </summary>
		private DateTime _LastEquipContactDate = default(DateTime);
		public DateTime LastEquipContactDate
		{
			get { return _LastEquipContactDate;}
			set { _LastEquipContactDate= value; }
		}
		
		/// <summary>
		/// The int day counts and option fields are set to 0 explicitly, which is the same value
		/// default(int) would give.
		/// </summary>
		private int _DaysNoContact = 0;
		public int DaysNoContact
		{
			get { return _DaysNoContact;}
			set { _DaysNoContact= value; }
		}
		
		/// <summary>
		/// _NewItemDays is declared here, ahead of the DaysNoPreStart property, but it backs the
		/// NewItemDays property below.
		/// </summary>
		private int _DaysNoPreStart = 0;
		private int _NewItemDays = 0;
		public int DaysNoPreStart
		{
			get { return _DaysNoPreStart;}
			set { _DaysNoPreStart= value; }
		}

		public int NewItemDays
		{
			get { return _NewItemDays;}
			set { _NewItemDays= value; }
		}
		
		/// <summary>
		/// Every Boolean option starts false, so a new object has all flags off until they are set.
		/// </summary>
		private Boolean _AutomaticUpdates = false;
		public Boolean AutomaticUpdates
		{
			get { return _AutomaticUpdates;}
			set { _AutomaticUpdates= value; }
		}
		
		private Boolean _RoundHours = false;
		public Boolean RoundHours
		{
			get { return _RoundHours;}
			set { _RoundHours= value; }
		}
		
		private Boolean _LocationSpecific = false;
		public Boolean LocationSpecific
		{
			get { return _LocationSpecific;}
			set { _LocationSpecific= value; }
		}
		
		private Boolean _SingleCustomer = false;
		public Boolean SingleCustomer
		{
			get { return _SingleCustomer;}
			set { _SingleCustomer= value; }
		}
		
		private Boolean _EnforceCertification = false;
		public Boolean EnforceCertification
		{
			get { return _EnforceCertification;}
			set { _EnforceCertification= value; }
		}
		
		/// <summary>
		/// Four flag fields are declared together here, and each one backs the property of the same
		/// name that follows.
		/// </summary>
		private Boolean _EnforceServices = false;
		private Boolean _UseNotificationService = false;
		private Boolean _CTFromEq = false;
		private Boolean _AssignUserClient = false;
		public Boolean EnforceServices
		{
			get { return _EnforceServices;}
			set { _EnforceServices= value; }
		}

		public Boolean UseNotificationService
		{
			get { return _UseNotificationService;}
			set { _UseNotificationService= value; }
		}

		public Boolean CTFromEq
		{
			get { return _CTFromEq;}
			set { _CTFromEq= value; }
		}

		public Boolean AssignUserClient
		{
			get { return _AssignUserClient;}
			set { _AssignUserClient= value; }
		}
		
		private Boolean _UseMetrics = false;
		public Boolean UseMetrics
		{
			get { return _UseMetrics;}
			set { _UseMetrics= value; }
		}
		
		/// <summary>
		/// ServiceBase, CRUDForm and DefaultServiceInterval are plain ints with no range check, so
		/// any value a caller sets is kept.
		/// </summary>
		private int _ServiceBase = 0;
		public int ServiceBase
		{
			get { return _ServiceBase;}
			set { _ServiceBase= value; }
		}
		
		private int _CRUDForm = 0;
		public int CRUDForm
		{
			get { return _CRUDForm;}
			set { _CRUDForm= value; }
		}
		
		private int _DefaultServiceInterval = 0;
		public int DefaultServiceInterval
		{
			get { return _DefaultServiceInterval;}
			set { _DefaultServiceInterval= value; }
		}
		
		private String _DefaultTab = default(String);
		public String DefaultTab
		{
			get { return _DefaultTab;}
			set { _DefaultTab= value; }
		}
		
		private String _UpdateUser = default(String);
		public String UpdateUser
		{
			get { return _UpdateUser;}
			set { _UpdateUser= value; }
		}
		
		private DateTime _Updated = default(DateTime);
		public DateTime Updated
		{
			get { return _Updated;}
			set { _Updated= value; }
		}
		
	}
}
