namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for ChargeGroup objects.
	/// </summary>
	public class ChargeGroups
	{
		/// <summary>
		/// Get all ChargeGroups
		/// </summary>
		public static List<ChargeGroup> Find() 
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectAll();
		}

		/// <summary>
		/// Get a ChargeGroup by ID
		/// </summary>
		public static ChargeGroup FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectById(ID);
		}

		/// <summary>
		/// Get ChargeGroups by custom searching
		/// </summary>
		public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get ChargeGroups by custom searching
		/// </summary>
		public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName, operatorType, value);
		}
    
        /// <summary>
        /// Get ChargeGroups by custom searching with two conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
       public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName2, string operatorType2, object value2)
		{
			// With no join operand given, how the two conditions combine is left to the data
			// layer.
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

        /// <summary>
        /// Get ChargeGroups by custom searching with two conditions and a join operand
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
        public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName2, string operatorType2, object value2)
		{
			// joinOperand is a raw string placed between the two conditions and is not validated
			// here.
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
        /// <summary>
        /// Get ChargeGroups by custom searching with three conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand 
        /// </summary>
		public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName1, string operatorType1, object value1, 
                                                    string joinOperand1, 
		                                            NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName2, string operatorType2, object value2, 
		                                            string joinOperand2,
		                                            NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName3, string operatorType3, object value3
									     			)
		{
			// Order matters: the first condition, joinOperand1, the second condition,
			// joinOperand2, then the third condition.
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(
                                                                        fieldName1, operatorType1, value1, joinOperand1,
                                                                        fieldName2, operatorType2, value2, joinOperand2, 
                                                                        fieldName3, operatorType3, value3
                                                                        );
		}
        
        /// <summary>
        /// Get ChargeGroups by custom searching with sort field
        /// </summary>
		public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName, object value, NorlaVio.BusinessEntities.Constants.ChargeGroupFields sortField)
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get ChargeGroups by custom searching with sort field
        /// </summary>
		public static List<ChargeGroup> FindBy(NorlaVio.BusinessEntities.Constants.ChargeGroupFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.ChargeGroupFields sortField)
		{
			return NorlaVio.DataAccessLayer.ChargeGroups.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of ChargeGroup
		/// </summary>
		public static bool Save(ref ChargeGroup chargegroup)
		{
		    // Stays false only if neither branch assigns it; both branches do, so the result
		    // always reflects the data-layer call that ran.
		    bool ret = false;            
		    
			// An existing record with this ID means update, otherwise insert, so the caller
			// controls the path through the ID alone. A new object must carry an ID that no record
			// uses yet.
			if (NorlaVio.DataAccessLayer.ChargeGroups.SelectById(chargegroup.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.ChargeGroups.Update(chargegroup);
			}
			else
			{
			    // The ref parameter lets Insert replace the caller's object, for example with one
			    // that has its stored ID, and the replacement passes back through Save's ref.
			    ret = NorlaVio.DataAccessLayer.ChargeGroups.Insert(ref chargegroup);
			}
			return ret;
		}

		/// <summary>
		/// Delete ChargeGroup
		/// </summary>
		public static bool Delete(ChargeGroup chargegroup)
		{
		    // Only single deletes are offered for charge groups; this class has no DeleteAll.
		    return NorlaVio.DataAccessLayer.ChargeGroups.Delete(chargegroup);
		}

	}
}
