namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CustomerOrder objects.
	/// </summary>
	public class CustomerOrders
	{
		/// <summary>
		/// Get all CustomerOrders
		/// </summary>
		public static List<CustomerOrder> Find() 
		{
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectAll();
		}

		/// <summary>
		/// Get a CustomerOrder by ID
		/// </summary>
		public static CustomerOrder FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectById(ID);
		}

		/// <summary>
		/// Get CustomerOrders by custom searching
		/// </summary>
		public static List<CustomerOrder> FindBy(NorlaVio.BusinessEntities.Constants.CustomerOrderFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CustomerOrders by custom searching
		/// </summary>
		public static List<CustomerOrder> FindBy(NorlaVio.BusinessEntities.Constants.CustomerOrderFields fieldName, string operatorType, object value)
		{
			// Customer orders support only single-condition searches, optionally with a sort
			// field.
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectBy(fieldName, operatorType, value);
		}
    
        
        /// <summary>
        /// Get CustomerOrders by custom searching with sort field
        /// </summary>
		public static List<CustomerOrder> FindBy(NorlaVio.BusinessEntities.Constants.CustomerOrderFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CustomerOrderFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CustomerOrders by custom searching with sort field
        /// </summary>
		public static List<CustomerOrder> FindBy(NorlaVio.BusinessEntities.Constants.CustomerOrderFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CustomerOrderFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerOrders.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CustomerOrder
		/// </summary>
		public static bool Save(ref CustomerOrder customerorder)
		{
		    bool ret = false;            
		    
			// Whether a record with this ID exists decides between update and insert, so a new
			// order's ID must not match a stored one.
			if (NorlaVio.DataAccessLayer.CustomerOrders.SelectById(customerorder.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CustomerOrders.Update(customerorder);
			}
			else
			{
			    // Insert by ref lets the saved object, possibly replaced, flow back to the caller.
			    ret = NorlaVio.DataAccessLayer.CustomerOrders.Insert(ref customerorder);
			}
			return ret;
		}

		/// <summary>
		/// Delete CustomerOrder
		/// </summary>
		public static bool Delete(CustomerOrder customerorder)
		{
		    // Orders can only be deleted one at a time; there is no DeleteAll here.
		    return NorlaVio.DataAccessLayer.CustomerOrders.Delete(customerorder);
		}

	}
}
