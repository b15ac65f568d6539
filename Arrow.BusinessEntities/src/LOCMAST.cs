/*
 * Holds one LOCMAST record as plain settable properties, one per LOCMASTFields member in the same
 * order. It shares many names with STKMAST, adds STOCK_LOCATION and STOCK_NAME_2, and lacks
 * UNIT_OF_MEASURE and STOCK_NAME. The shared names sit at different enum positions, so an index
 * taken from one enum names a different column in the other.
 */
namespace Arrow.BusinessEntities
{
/// <summary>
/// LOCMAST Entity.
///
/// </summary>
#region AmosTemplate
public class LOCMAST: BrideRa.BusinessTier.BusinessEntities.BusinessEntity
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
		private string _STOCK_LOCATION;
		private string _STOCK_ALPHA;
		private string _STOCK_FILLER;
		private string _STOCK_NAME_2;
		/// <summary>
		/// Quantities, prices and cost are decimal, so they default to 0 rather than null, and an
		/// unset value cannot be told apart from a real zero.
		/// </summary>
		private decimal _ON_HAND_QTY;
		private decimal _ALLOCATED_QTY;
		private decimal _BACKORDER_QTY;
		private decimal _ON_ORDER_QTY;
		private decimal _SELLING_PRICE1;
		private decimal _SELLING_PRICE2;
		private decimal _SELLING_PRICE3;
		private decimal _LAST_COST;
		#endregion

		#region Constructors
		/// <summary>
		/// Leaves every field at its default.
		/// </summary>
		public LOCMAST() {}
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
		
		public string STOCK_LOCATION
		{
			get 
			{
				return _STOCK_LOCATION;
			}
			set 
			{
				_STOCK_LOCATION = value;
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
		
		public string STOCK_NAME_2
		{
			get 
			{
				return _STOCK_NAME_2;
			}
			set 
			{
				_STOCK_NAME_2 = value;
			}
		}		
		
		/// <summary>
		/// Quantities are stored independently; nothing here derives one from another or rejects
		/// negative values.
		/// </summary>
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
		#endregion
	}
	#endregion
}
