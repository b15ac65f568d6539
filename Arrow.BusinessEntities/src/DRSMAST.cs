/*
 * Holds one DRSMAST record as plain settable properties, one per DRSMASTFields member and in the
 * same order. Nothing is checked or changed on the way in or out, so values come back exactly as
 * set.
 */
namespace Arrow.BusinessEntities
{
/// <summary>
/// DRSMAST Entity.
///
/// </summary>
#region AmosTemplate
public class DRSMAST: BrideRa.BusinessTier.BusinessEntities.BusinessEntity
	{
		#region Member Variables
		/// <summary>
		/// Stays 0 until set, since the constructor assigns nothing.
		/// </summary>
		private int _RECNUM;
		/// <summary>
		/// Every string field stays null, not empty, until a value is set.
		/// </summary>
		private string _CUSTOMER_CODE;
		private string _CUSTOMER_ALPHA;
		private string _CUSTOMER_NAME;
		private string _CONTACT_NAME;
		private string _PHONE_NUMBER;
		private string _PAYMENT_TERMS;
		private string _STREET;
		private string _SUBURB;
		private string _CITY;
		private string _POSTCODE;
		#endregion

		#region Constructors
		/// <summary>
		/// Leaves all fields at their defaults; callers fill the record through the setters.
		/// </summary>
		public DRSMAST() {}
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
		
		/// <summary>
		/// Setters store the reference as given, with no trimming or length check, so padded or
		/// null input is kept.
		/// </summary>
		public string CUSTOMER_CODE
		{
			get 
			{
				return _CUSTOMER_CODE;
			}
			set 
			{
				_CUSTOMER_CODE = value;
			}
		}		
		
		public string CUSTOMER_ALPHA
		{
			get 
			{
				return _CUSTOMER_ALPHA;
			}
			set 
			{
				_CUSTOMER_ALPHA = value;
			}
		}		
		
		public string CUSTOMER_NAME
		{
			get 
			{
				return _CUSTOMER_NAME;
			}
			set 
			{
				_CUSTOMER_NAME = value;
			}
		}		
		
		public string CONTACT_NAME
		{
			get 
			{
				return _CONTACT_NAME;
			}
			set 
			{
				_CONTACT_NAME = value;
			}
		}		
		
		public string PHONE_NUMBER
		{
			get 
			{
				return _PHONE_NUMBER;
			}
			set 
			{
				_PHONE_NUMBER = value;
			}
		}		
		
		public string PAYMENT_TERMS
		{
			get 
			{
				return _PAYMENT_TERMS;
			}
			set 
			{
				_PAYMENT_TERMS = value;
			}
		}		
		
		public string STREET
		{
			get 
			{
				return _STREET;
			}
			set 
			{
				_STREET = value;
			}
		}		
		
		public string SUBURB
		{
			get 
			{
				return _SUBURB;
			}
			set 
			{
				_SUBURB = value;
			}
		}		
		
		public string CITY
		{
			get 
			{
				return _CITY;
			}
			set 
			{
				_CITY = value;
			}
		}		
		
		public string POSTCODE
		{
			get 
			{
				return _POSTCODE;
			}
			set 
			{
				_POSTCODE = value;
			}
		}		
		#endregion
	}
	#endregion
}
