/*
 * Holds three Int32 values, ID, EquipTypeID and CertificationID, on a BusinessEntity subclass with
 * plain get and set properties. Every value starts at 0, and no setter checks or changes what it
 * is given.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipTypeCertification : BusinessEntity
    {
        public EquipTypeCertification() : base() { } 

		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private Int32 _EquipTypeID = default(Int32);
		public Int32 EquipTypeID
		{
			get { return _EquipTypeID;}
			set { _EquipTypeID= value; }
		}
		
		private Int32 _CertificationID = default(Int32);
		public Int32 CertificationID
		{
			get { return _CertificationID;}
			set { _CertificationID= value; }
		}
		
	}
}
