/*
 * Holds one STKMAST record as plain settable properties, one per STKMASTFields member in the same
 * order. Unlike LOCMAST it has UNIT_OF_MEASURE and STOCK_NAME but no location, and its properties
 * only store and return values without checks.
 */
namespace Arrow.BusinessEntities
{
/// <summary>
/// STKMAST Entity.
///
/// </summary>
#region AmosTemplate
public class STKMAST: BrideRa.BusinessTier.BusinessEntities.BusinessEntity
	{
		#region Member Variables
		/// <summary>
		/// Stays 0 until set; the constructor assigns nothing.
		/// </summary>
		private int _RECNUM;
		/// <summary>
		/// String fields stay null until set.
		/// </summary>
		private string _STOCK_CODE;
		private string _STOCK_ALPHA;
		private string _STOCK_FILLER;
		/// <summary>
		/// Decimal quantities, prices and cost default to 0, so an unset field reads as a real
		/// zero.
		/// </summary>
		private decimal _ON_HAND_QTY;
		private decimal _ALLOCATED_QTY;
		private decimal _BACKORDER_QTY;
		private decimal _ON_ORDER_QTY;
		private string _UNIT_OF_MEASURE;
		private decimal _SELLING_PRICE1;
		private decimal _SELLING_PRICE2;
		private decimal _SELLING_PRICE3;
		private decimal _LAST_COST;
		/// <summary>
		/// Declared last to match STKMASTFields, where STOCK_NAME is 13 and UNIT_OF_MEASURE is 8.
		/// </summary>
		private string _STOCK_NAME;
		#endregion

		#region Constructors
		/// <summary>
		/// Leaves every field at its default.
		/// </summary>
		public STKMAST() {}
		#endregion

		#region Public Properties
		public int RECNUM
		{
			get 
			{
				return _RECNUM;
			}
			set 
			{
				_RECNUM = value;
			}
		}		
		
		public string STOCK_CODE
		{
			get 
			{
				return _STOCK_CODE;
			}
			set 
			{
				_STOCK_CODE = value;
			}
		}		
		
		public string STOCK_ALPHA
		{
			get 
			{
				return _STOCK_ALPHA;
			}
			set 
			{
				_STOCK_ALPHA = value;
			}
		}		
		
		public string STOCK_FILLER
		{
			get 
			{
				return _STOCK_FILLER;
			}
			set 
			{
				_STOCK_FILLER = value;
			}
		}		
		
		public decimal ON_HAND_QTY
		{
			get 
			{
				return _ON_HAND_QTY;
			}
			set 
			{
				_ON_HAND_QTY = value;
			}
		}		
		
		public decimal ALLOCATED_QTY
		{
			get 
			{
				return _ALLOCATED_QTY;
			}
			set 
			{
				_ALLOCATED_QTY = value;
			}
		}		
		
		public decimal BACKORDER_QTY
		{
			get 
			{
				return _BACKORDER_QTY;
			}
			set 
			{
				_BACKORDER_QTY = value;
			}
		}		
		
		public decimal ON_ORDER_QTY
		{
			get 
			{
				return _ON_ORDER_QTY;
			}
			set 
			{
				_ON_ORDER_QTY = value;
			}
		}		
		
		public string UNIT_OF_MEASURE
		{
			get 
			{
				return _UNIT_OF_MEASURE;
			}
			set 
			{
				_UNIT_OF_MEASURE = value;
			}
		}		
		
		/// <summary>
		/// The three selling prices are separate values; nothing here picks, orders or compares
		/// them.
		/// </summary>
		public decimal SELLING_PRICE1
		{
			get 
			{
				return _SELLING_PRICE1;
			}
			set 
			{
				_SELLING_PRICE1 = value;
			}
		}		
		
		public decimal SELLING_PRICE2
		{
			get 
			{
				return _SELLING_PRICE2;
			}
			set 
			{
				_SELLING_PRICE2 = value;
			}
		}		
		
		public decimal SELLING_PRICE3
		{
			get 
			{
				return _SELLING_PRICE3;
			}
			set 
			{
				_SELLING_PRICE3 = value;
			}
		}		
		
		public decimal LAST_COST
		{
			get 
			{
				return _LAST_COST;
			}
			set 
			{
				_LAST_COST = value;
			}
		}		
		
		/// <summary>
		/// Setter keeps whatever is given, including null or padded text.
		/// </summary>
		public string STOCK_NAME
		{
			get 
			{
				return _STOCK_NAME;
			}
			set 
			{
				_STOCK_NAME = value;
			}
		}		
		#endregion
	}
	#endregion
}
