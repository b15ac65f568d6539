namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CorrectiveActionType objects.
	/// </summary>
	public class CorrectiveActionType
	{
		/// <summary>
		/// Get all CorrectiveActionTypes
		/// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> Find() 
		{
			// This class shares its name with the entity type, which is why every entity reference
			// in this file is fully qualified.
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectAll();
		}

		/// <summary>
		/// Get a CorrectiveActionType by ID
		/// </summary>
		public static NorlaVio.BusinessEntities.CorrectiveActionType FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectById(ID);
		}

		/// <summary>
		/// Get CorrectiveActionTypes by custom searching
		/// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CorrectiveActionTypes by custom searching
		/// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName, operatorType, value);
		}
    
        /// <summary>
        /// Get CorrectiveActionTypes by custom searching with two conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
       public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2)
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

        /// <summary>
        /// Get CorrectiveActionTypes by custom searching with two conditions and a join operand
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
        public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2)
		{
			// joinOperand is a raw string placed between the two conditions and is not checked in
			// this layer.
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
        /// <summary>
        /// Get CorrectiveActionTypes by custom searching with three conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand 
        /// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName1, string operatorType1, object value1, 
                                                    string joinOperand1, 
		                                            NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName2, string operatorType2, object value2, 
		                                            string joinOperand2,
		                                            NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName3, string operatorType3, object value3
									     			)
		{
			// The arguments go in the order condition 1, joinOperand1, condition 2, joinOperand2,
			// condition 3.
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(
                                                                        fieldName1, operatorType1, value1, joinOperand1,
                                                                        fieldName2, operatorType2, value2, joinOperand2, 
                                                                        fieldName3, operatorType3, value3
                                                                        );
		}
        
        /// <summary>
        /// Get CorrectiveActionTypes by custom searching with sort field
        /// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CorrectiveActionTypes by custom searching with sort field
        /// </summary>
		public static List<NorlaVio.BusinessEntities.CorrectiveActionType> FindBy(NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.CorrectiveActionType.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CorrectiveActionType
		/// </summary>
		public static bool Save(ref NorlaVio.BusinessEntities.CorrectiveActionType correctiveactiontype)
		{
		    // Both branches overwrite this, so the result always comes from Update or Insert.
		    bool ret = false;            
		    
			// An existing ID means update, a missing one means insert. A new object's ID must
			// therefore not match a stored record, or that record is overwritten.
			if (NorlaVio.DataAccessLayer.CorrectiveActionType.SelectById(correctiveactiontype.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CorrectiveActionType.Update(correctiveactiontype);
			}
			else
			{
			    // Insert is called by ref, so a replacement object it produces comes back through
			    // Save's ref parameter.
			    ret = NorlaVio.DataAccessLayer.CorrectiveActionType.Insert(ref correctiveactiontype);
			}
			return ret;
		}

		/// <summary>
		/// Delete CorrectiveActionType
		/// </summary>
		public static bool Delete(NorlaVio.BusinessEntities.CorrectiveActionType correctiveactiontype)
		{
		    return NorlaVio.DataAccessLayer.CorrectiveActionType.Delete(correctiveactiontype);
		}
		
		/// <summary>
		/// Delete all CorrectiveActionTypes
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes every corrective action type in a single call, with no guard at this layer.
			return NorlaVio.DataAccessLayer.CorrectiveActionType.DeleteAll();
		}
		
		/// <summary>
		/// Get a value by fieldName
		/// </summary>
		public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.CorrectiveActionTypeFields fieldName)
		{
		    object ret = null;
		    
		    // GetField reads the record with ID nID. When it is missing, null is returned.
		    NorlaVio.BusinessEntities.CorrectiveActionType correctiveactiontype = FindByID(nID);  //need to provde one ID to load this object
		    if (correctiveactiontype == null)
		    {
		        return ret;
		    }
		    
		    // Only ID, ActionCode and Description are handled. Any other field of the enum falls
		    // through and the method returns null.
		    switch (fieldName)
		    {
		        case Constants.CorrectiveActionTypeFields.ID :
		            // ID is boxed into the object result, so callers must unbox it to the ID's own
		            // type.
		            ret = correctiveactiontype.ID;
		            break;
		        case Constants.CorrectiveActionTypeFields.ActionCode :
		            ret = correctiveactiontype.ActionCode;
		            break;
		        case Constants.CorrectiveActionTypeFields.Description :
		            ret = correctiveactiontype.Description;
		            break;
		    }
		    
		    return ret;
		}
	}
}
