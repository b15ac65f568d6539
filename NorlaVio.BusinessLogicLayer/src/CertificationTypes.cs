namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CertificationType objects.
	/// </summary>
	public class CertificationTypes
	{
		/// <summary>
		/// Get all CertificationTypes
		/// </summary>
		public static List<CertificationType> Find() 
		{
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectAll();
		}

		/// <summary>
		/// Get a CertificationType by ID
		/// </summary>
		public static CertificationType FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectById(ID);
		}

		/// <summary>
		/// Get CertificationTypes by custom searching
		/// </summary>
		public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName, object value) 
		{
			// The field is chosen from the CertificationTypeFields enum, so only columns listed
			// there can be searched. The value is passed on unchanged as an object.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CertificationTypes by custom searching
		/// </summary>
		public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName, string operatorType, object value)
		{
			// The operatorType string is handed to the data layer as is; this layer does not check
			// it.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName, operatorType, value);
		}
    
        /// <summary>
        /// Get CertificationTypes by custom searching with two conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
       public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName2, string operatorType2, object value2)
		{
			// This overload takes no join operand, so the data layer decides how the two
			// conditions are combined.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

        /// <summary>
        /// Get CertificationTypes by custom searching with two conditions and a join operand
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand
        /// </summary>
        public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName2, string operatorType2, object value2)
		{
			// The join operand is passed as a raw string between the first and second condition,
			// following the order given in the summary.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
        /// <summary>
        /// Get CertificationTypes by custom searching with three conditions
        /// Convention: Paramater, OperandType, joinOperand, Paramater, OperandType, JoinOperand 
        /// </summary>
		public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName1, string operatorType1, object value1, 
                                                    string joinOperand1, 
		                                            NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName2, string operatorType2, object value2, 
		                                            string joinOperand2,
		                                            NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName3, string operatorType3, object value3
									     			)
		{
			// The conditions are passed in the order written, with joinOperand1 between the first
			// and second condition and joinOperand2 between the second and third.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(
                                                                        fieldName1, operatorType1, value1, joinOperand1,
                                                                        fieldName2, operatorType2, value2, joinOperand2, 
                                                                        fieldName3, operatorType3, value3
                                                                        );
		}
        
        /// <summary>
        /// Get CertificationTypes by custom searching with sort field
        /// </summary>
		public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CertificationTypeFields sortField)
		{
			// Sorting is by a single field from the same enum; this layer gives no choice of sort
			// direction.
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CertificationTypes by custom searching with sort field
        /// </summary>
		public static List<CertificationType> FindBy(NorlaVio.BusinessEntities.Constants.CertificationTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CertificationTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.CertificationTypes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CertificationType
		/// </summary>
		public static bool Save(ref CertificationType certificationtype)
		{
		    // Stays false only if neither branch assigns it; both branches do, so the result
		    // always comes from either Update or Insert.
		    bool ret = false;            
		    
			// Whether a record with this ID already exists in the data layer decides between
			// update and insert, so the ID on the passed object must be set before calling. An
			// unsaved object whose ID happens to match an existing record updates that record
			// instead of adding a new one.
			if (NorlaVio.DataAccessLayer.CertificationTypes.SelectById(certificationtype.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CertificationTypes.Update(certificationtype);
			}
			else
			{
			    // Insert takes the object by ref, so whatever it assigns to the reference, such as
			    // a new object carrying a generated ID, reaches the caller through Save's own ref
			    // parameter.
			    ret = NorlaVio.DataAccessLayer.CertificationTypes.Insert(ref certificationtype);
			}
			return ret;
		}

		/// <summary>
		/// Delete CertificationType
		/// </summary>
		public static bool Delete(CertificationType certificationtype)
		{
		    return NorlaVio.DataAccessLayer.CertificationTypes.Delete(certificationtype);
		}
		
		/// <summary>
		/// Delete all CertificationTypes
		/// </summary>
		public static bool DeleteAll()
		{
			// Passes straight through with no guard or confirmation, so every certification type
			// is removed in one call.
			return NorlaVio.DataAccessLayer.CertificationTypes.DeleteAll();
		}

	}
}
