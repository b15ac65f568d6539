/*
 * Pairs an integer ID and EquipmentID with a System.Drawing Image, using plain get and set
 * properties on a BusinessEntity subclass.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using System.Drawing;
    using NorlaVio.BusinessEntities;

    public class EquipmentPhoto : BusinessEntity
    {
        public EquipmentPhoto() : base() { } 

    
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private Int32 _EquipmentID = default(Int32);
		public Int32 EquipmentID
		{
			get { return _EquipmentID;}
			set { _EquipmentID= value; }
		}
		
		/// <summary>
		/// Photo starts null, and the setter stores the reference it is given as is.
		/// </summary>
		private Image _Photo = null;
		public Image Photo
		{
			get { return _Photo;}
			set { _Photo= value; }
		}
		
	}
}
