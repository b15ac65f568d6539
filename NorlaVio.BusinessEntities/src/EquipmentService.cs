/*
 * Holds one record of thirteen values on a BusinessEntity subclass: five integer IDs, text for
 * type, name and details, hour and kilometre counts, a PartsRequired flag and two decimal costs.
 * Every property reads and writes its own private field with no checks, so any value is kept as
 * given, including negative or null ones.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipmentService : BusinessEntity
    {
        public EquipmentService() : base() { } 

		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		/// <summary>
		/// ParentID, JobID and PurchaseOrderID default to 0 like the other Int32 fields, so an
		/// unset one reads as 0.
		/// </summary>
		private Int32 _ParentID = default(Int32);
		public Int32 ParentID
		{
			get { return _ParentID;}
			set { _ParentID= value; }
		}
		
		private Int32 _EquipID = default(Int32);
		public Int32 EquipID
		{
			get { return _EquipID;}
			set { _EquipID= value; }
		}
		
		/// <summary>
		/// The three string fields start as null rather than empty, so reading one before it is set
		/// gives null.
		/// </summary>
		private String _ServiceType = default(String);
		public String ServiceType
		{
			get { return _ServiceType;}
			set { _ServiceType= value; }
		}
		
		private String _ServiceName = default(String);
		public String ServiceName
		{
			get { return _ServiceName;}
			set { _ServiceName= value; }
		}
		
		private Int32 _ServiceHours = default(Int32);
		public Int32 ServiceHours
		{
			get { return _ServiceHours;}
			set { _ServiceHours= value; }
		}
		
		private Int32 _ServiceKilometres = default(Int32);
		public Int32 ServiceKilometres
		{
			get { return _ServiceKilometres;}
			set { _ServiceKilometres= value; }
		}
		
		private String _ServiceDetails = default(String);
		public String ServiceDetails
		{
			get { return _ServiceDetails;}
			set { _ServiceDetails= value; }
		}
		
		private Boolean _PartsRequired = default(Boolean);
		public Boolean PartsRequired
		{
			get { return _PartsRequired;}
			set { _PartsRequired= value; }
		}
		
		private Int32 _JobID = default(Int32);
		public Int32 JobID
		{
			get { return _JobID;}
			set { _JobID= value; }
		}
		
		private Int32 _PurchaseOrderID = default(Int32);
		public Int32 PurchaseOrderID
		{
			get { return _PurchaseOrderID;}
			set { _PurchaseOrderID= value; }
		}
		
		/// <summary>
		/// ExpectedCost and ActualCost are separate decimals, and nothing here compares them or
		/// derives one from the other.
		/// </summary>
		private decimal _ExpectedCost = default(Decimal);
		public Decimal ExpectedCost
		{
			get { return _ExpectedCost;}
			set { _ExpectedCost= value; }
		}
		
		private decimal _ActualCost = default(Decimal);
		public Decimal ActualCost
		{
			get { return _ActualCost;}
			set { _ActualCost= value; }
		}
		
	}
}
