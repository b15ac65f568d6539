using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the certification categories.
	/// </summary>
	public class CertificationCategorys
	{
		/// <summary>
		/// Retrieve a list of certification categories.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> Find()
		{
			// Pure pass-through to the data layer with no filtering.
			return DataAccessLayer.CertificationCategorys.SelectAll();
		}

		/// <summary>
		/// Gets a certification category.
		/// </summary>
		public static BusinessEntities.CertificationCategory FindByID(int ID)
		{
			return DataAccessLayer.CertificationCategorys.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of certification categories by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName, object value)
		{
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of certification categories by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName, string operatorType, object value)
		{
			// The operator string is handed on without checks.
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of certification categories with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.CertificationCategoryFields fieldName2, string operatorType2, object value2)
		{
			// Two conditions without a join operand; the data layer decides how they combine.
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certification categories with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, BusinessEntities.Constants.CertificationCategoryFields fieldName2, string operatorType2, object value2)
		{
			// The join operand string is placed between the two conditions by the data layer and
			// is not checked here.
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certification categories with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, BusinessEntities.Constants.CertificationCategoryFields fieldName2, string operatorType2, object value2, string joinOperand2, BusinessEntities.Constants.CertificationCategoryFields fieldName3, string operatorType3, object value3)
		{
			// joinOperand1 joins conditions one and two and joinOperand2 joins two and three, so
			// the order of the arguments sets how the filter is built.
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieve a list of certification categories by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName, object value, BusinessEntities.Constants.CertificationCategoryFields sortField)
		{
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of certification categories by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CertificationCategory> FindBy(BusinessEntities.Constants.CertificationCategoryFields fieldName, string operatorType, object value, BusinessEntities.Constants.CertificationCategoryFields sortField)
		{
			// The sort field is forwarded unchanged; sort direction is not chosen here.
			return DataAccessLayer.CertificationCategorys.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a certification category.
		/// </summary>
		public static bool Save(ref BusinessEntities.CertificationCategory certificationcategory)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.CertificationCategorys.SelectById(certificationcategory.ID) != null)
			{
				success = DataAccessLayer.CertificationCategorys.Update(certificationcategory);
			}
			else
			{
				// By ref so an ID assigned on insert reaches the caller.
				success = DataAccessLayer.CertificationCategorys.Insert(ref certificationcategory);
			}

			return success;
		}

		/// <summary>
		/// Deletes a certification category.
		/// </summary>
		public static bool Delete(BusinessEntities.CertificationCategory certificationcategory)
		{
			return DataAccessLayer.CertificationCategorys.Delete(certificationcategory);
		}

		/// <summary>
		/// Deletes all certification categories.
		/// </summary>
		public static bool DeleteAll()
		{
			// Deletes every category with no filter; whether linked certifications stop it is
			// enforced only by the data store, if at all.
			return DataAccessLayer.CertificationCategorys.DeleteAll();
		}
	}
}
