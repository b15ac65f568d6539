/*
 * Carries an integer ID, a ChargeName string and a decimal ChargingRate, with each property
 * reading and writing its own private field directly.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipmentChargeRate : BusinessEntity
    {
        public EquipmentChargeRate() : base() { } 

    
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		/// <summary>
		/// ChargeName starts as null, not an empty string, until it is set.
		/// </summary>
		private string _ChargeName = default(String);
		public String ChargeName
		{
			get { return _ChargeName;}
			set { _ChargeName= value; }
		}
		
		private decimal _ChargingRate = default(Decimal);
		public Decimal ChargingRate
		{
			get { return _ChargingRate;}
			set { _ChargingRate= value; }
		}
		
	}
}
