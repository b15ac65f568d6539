namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CustomerCategory objects.
	/// </summary>
	public class CustomerCategories
	{
		/// <summary>
		/// Get all CustomerCategories
		/// </summary>
		public static List<CustomerCategory> Find() 
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectAll();
		}

		/// <summary>
		/// Get a CustomerCategory by ID
		/// </summary>
		public static CustomerCategory FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectById(ID);
		}

		/// <summary>
		/// Get CustomerCategories by custom searching
		/// </summary>
		public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CustomerCategories by custom searching
		/// </summary>
		public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName, operatorType, value);
		}
    
        /// <summary>
        /// Get CustomerCategories by custom searching with two conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
       public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName2, string operatorType2, object value2)
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

        /// <summary>
        /// Get CustomerCategories by custom searching with two conditions and a join operand
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
        public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName2, string operatorType2, object value2)
		{
			// joinOperand is passed through as a raw string between the two conditions and is not
			// validated here.
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
        /// <summary>
        /// Get CustomerCategories by custom searching with three conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand 
        /// </summary>
		public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName1, string operatorType1, object value1, 
                                                    string joinOperand1, 
		                                            NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName2, string operatorType2, object value2, 
		                                            string joinOperand2,
		                                            NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName3, string operatorType3, object value3
									     			)
		{
			// The order is condition 1, joinOperand1, condition 2, joinOperand2, condition 3.
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(
                                                                        fieldName1, operatorType1, value1, joinOperand1,
                                                                        fieldName2, operatorType2, value2, joinOperand2, 
                                                                        fieldName3, operatorType3, value3
                                                                        );
		}
        
        /// <summary>
        /// Get CustomerCategories by custom searching with sort field
        /// </summary>
		public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CustomerCategoryFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CustomerCategories by custom searching with sort field
        /// </summary>
		public static List<CustomerCategory> FindBy(NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CustomerCategoryFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerCategories.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CustomerCategory
		/// </summary>
		public static bool Save(ref CustomerCategory customercategory)
		{
		    // Both branches assign this, so the returned flag always comes from the data-layer
		    // call that ran.
		    bool ret = false;            
		    
			// An existing ID leads to an update and a missing one to an insert, so an unsaved
			// object must carry an unused ID.
			if (NorlaVio.DataAccessLayer.CustomerCategories.SelectById(customercategory.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CustomerCategories.Update(customercategory);
			}
			else
			{
			    // Because Insert takes a ref, the caller can receive a replaced object through
			    // Save's ref parameter.
			    ret = NorlaVio.DataAccessLayer.CustomerCategories.Insert(ref customercategory);
			}
			return ret;
		}

		/// <summary>
		/// Delete CustomerCategory
		/// </summary>
		public static bool Delete(CustomerCategory customercategor)
		{
		    return NorlaVio.DataAccessLayer.CustomerCategories.Delete(customercategor);
		}
		
		/// <summary>
		/// Delete all CustomerCategories
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes every customer category at once, with no guard at this layer.
			return NorlaVio.DataAccessLayer.CustomerCategories.DeleteAll();
		}
		
		/// <summary>
		/// Get a value by fieldName
		/// </summary>
		public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.CustomerCategoryFields fieldName)
		{
		    object ret = null;
		    
		    // GetField loads the record with ID nID. When that record does not exist, the result
		    // is null.
		    NorlaVio.BusinessEntities.CustomerCategory customercategory = FindByID(nID);  //need to provde one ID to load this object
		    if (customercategory == null)
		    {
		        return ret;
		    }
		    
		    // Only ID, Description and CustomerType are handled. Any other enum value leaves the
		    // result null.
		    switch (fieldName)
		    {
		        case Constants.CustomerCategoryFields.ID :
		            // The ID is returned boxed as an object, so the caller must unbox it.
		            ret = customercategory.ID;
		            break;
		        case Constants.CustomerCategoryFields.Description :
		            ret = customercategory.Description;
		            break;
		        case Constants.CustomerCategoryFields.CustomerType :
		            ret = customercategory.CustomerType;
		            break;
		    }
		    
		    return ret;
		}
	}
}
