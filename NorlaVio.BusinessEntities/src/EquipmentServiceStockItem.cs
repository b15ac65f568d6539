/*
 * Holds an integer ID, ServiceID and StockItemID with a decimal Qty, each in a plain get and set
 * property over its own private field.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipmentServiceStockItem : BusinessEntity
    {
        public EquipmentServiceStockItem() : base() { } 

		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private Int32 _ServiceID = default(Int32);
		public Int32 ServiceID
		{
			get { return _ServiceID;}
			set { _ServiceID= value; }
		}
		
		private Int32 _StockItemID = default(Int32);
		public Int32 StockItemID
		{
			get { return _StockItemID;}
			set { _StockItemID= value; }
		}
		
		/// <summary>
		/// Because Qty is a decimal, fractional amounts are kept exactly. It starts at 0, and
		/// negative values are not rejected.
		/// </summary>
		private decimal _Qty = default(Decimal);
		public decimal Qty
		{
			get { return _Qty;}
			set { _Qty= value; }
		}
		
	}
}
