/*
 * Holds ten values on a BusinessEntity subclass: integer ID, ParentID, EquipID and EquipType, text
 * for service type, name and details, IntervalHours and IntervalKilometres counts, and a
 * PartsRequired flag. Each property passes straight through to its private field with no checks.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipmentServiceTemplate : BusinessEntity
    {
        public EquipmentServiceTemplate() : base() { } 
        
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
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
		/// EquipType is an Int32 here while ServiceType is a String, and no code in this class
		/// links the two.
		/// </summary>
		private Int32 _EquipType = default(Int32);
		public Int32 EquipType
		{
			get { return _EquipType;}
			set { _EquipType= value; }
		}
		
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
		
		/// <summary>
		/// IntervalHours and IntervalKilometres start at 0 and accept any Int32, including
		/// negatives. Nothing here computes a due point from them.
		/// </summary>
		private Int32 _IntervalHours = default(Int32);
		public Int32 IntervalHours
		{
			get { return _IntervalHours;}
			set { _IntervalHours= value; }
		}
		
		private Int32 _IntervalKilometres = default(Int32);
		public Int32 IntervalKilometres
		{
			get { return _IntervalKilometres;}
			set { _IntervalKilometres= value; }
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
		
	}
}
