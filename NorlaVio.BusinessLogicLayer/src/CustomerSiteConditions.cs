namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CustomerSiteCondition objects.
	/// </summary>
	public class CustomerSiteConditions
	{
		/// <summary>
		/// Get all CustomerSiteConditions
		/// </summary>
		public static List<CustomerSiteCondition> Find() 
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectAll();
		}

		/// <summary>
		/// Get a CustomerSiteCondition by ID
		/// </summary>
		public static CustomerSiteCondition FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectById(ID);
		}

		/// <summary>
		/// Get CustomerSiteConditions by custom searching
		/// </summary>
		public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CustomerSiteConditions by custom searching
		/// </summary>
		public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName, operatorType, value);
		}
    
        /// <summary>
        /// Get CustomerSiteConditions by custom searching with two conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
       public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName2, string operatorType2, object value2)
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

        /// <summary>
        /// Get CustomerSiteConditions by custom searching with two conditions and a join operand
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
        public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName2, string operatorType2, object value2)
		{
			// joinOperand is passed as a raw string between the two conditions and is not checked
			// in this layer.
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
        /// <summary>
        /// Get CustomerSiteConditions by custom searching with three conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand 
        /// </summary>
		public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName1, string operatorType1, object value1, 
                                                    string joinOperand1, 
		                                            NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName2, string operatorType2, object value2, 
		                                            string joinOperand2,
		                                            NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName3, string operatorType3, object value3
									     			)
		{
			// The order is condition 1, joinOperand1, condition 2, joinOperand2, condition 3.
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(
                                                                        fieldName1, operatorType1, value1, joinOperand1,
                                                                        fieldName2, operatorType2, value2, joinOperand2, 
                                                                        fieldName3, operatorType3, value3
                                                                        );
		}
        
        /// <summary>
        /// Get CustomerSiteConditions by custom searching with sort field
        /// </summary>
		public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CustomerSiteConditions by custom searching with sort field
        /// </summary>
		public static List<CustomerSiteCondition> FindBy(NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields sortField)
		{
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CustomerSiteCondition
		/// </summary>
		public static bool Save(ref CustomerSiteCondition customersitecondition)
		{
		    // Both branches assign this, so the returned flag always comes from Update or Insert.
		    bool ret = false;            
		    
			// An existing ID means update and a missing one means insert, so an unsaved object
			// must not reuse a stored ID.
			if (NorlaVio.DataAccessLayer.CustomerSiteConditions.SelectById(customersitecondition.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CustomerSiteConditions.Update(customersitecondition);
			}
			else
			{
			    // Insert takes a ref, so a replacement object, for example one with a stored ID,
			    // returns to the caller through Save.
			    ret = NorlaVio.DataAccessLayer.CustomerSiteConditions.Insert(ref customersitecondition);
			}
			return ret;
		}

		/// <summary>
		/// Delete CustomerSiteCondition
		/// </summary>
		public static bool Delete(CustomerSiteCondition customersitecondition)
		{
		    return NorlaVio.DataAccessLayer.CustomerSiteConditions.Delete(customersitecondition);
		}
		
		/// <summary>
		/// Delete all CustomerSiteConditions
		/// </summary>
		public static bool DeleteAll()
		{
			// Deletes all site conditions in one unguarded call.
			return NorlaVio.DataAccessLayer.CustomerSiteConditions.DeleteAll();
		}
		
		/// <summary>
		/// Get a value by fieldName
		/// </summary>
		public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.CustomerSiteConditionFields fieldName)
		{
		    object ret = null;
		    
		    // GetField reads the record with ID nID and returns null if that record does not
		    // exist.
		    NorlaVio.BusinessEntities.CustomerSiteCondition customersitecondition = FindByID(nID);  //need to provde one ID to load this object
		    if (customersitecondition == null)
		    {
		        return ret;
		    }
		    
		    // Only ID and Description are mapped. Any other enum value returns null.
		    switch (fieldName)
		    {
		        case Constants.CustomerSiteConditionFields.ID :
		            // The ID comes back boxed in an object, so the caller must unbox it.
		            ret = customersitecondition.ID;
		            break;
		        case Constants.CustomerSiteConditionFields.Description :
		            ret = customersitecondition.Description;
		            break;
		    }
		    
		    return ret;
		}
	}
}
