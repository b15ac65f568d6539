/*
 * Holds an integer ID, ServiceTemplateID and StockItemID plus a decimal Qty, each exposed through
 * a get and set property over its own field.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using NorlaVio.BusinessEntities;

    public class EquipmentServiceTemplateStockItem : BusinessEntity
    {
        public EquipmentServiceTemplateStockItem() : base() { } 

		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private Int32 _ServiceTemplateID = default(Int32);
		public Int32 ServiceTemplateID
		{
			get { return _ServiceTemplateID;}
			set { _ServiceTemplateID= value; }
		}
		
		private Int32 _StockItemID = default(Int32);
		public Int32 StockItemID
		{
			get { return _StockItemID;}
			set { _StockItemID= value; }
		}
		
		/// <summary>
		/// The value 0.0M equals default(Decimal) but keeps a scale of one, so it prints as 0.0
		/// until Qty is set.
		/// </summary>
		private decimal _Qty = 0.0M;
		public decimal Qty
		{
			get { return _Qty;}
			set { _Qty= value; }
		}
		
	}
}
