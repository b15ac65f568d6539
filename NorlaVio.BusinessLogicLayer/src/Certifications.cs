using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the certifications.
	/// </summary>
	public class Certifications
	{
		/// <summary>
		/// Retrieve a list of certifications.
		/// </summary>
		public static List<BusinessEntities.Certification> Find()
		{
			// Pure pass-through to the data layer.
			return DataAccessLayer.Certifications.SelectAll();
		}

		/// <summary>
		/// Gets a certification.
		/// </summary>
		public static BusinessEntities.Certification FindByID(int ID)
		{
			return DataAccessLayer.Certifications.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of certifications by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName, object value)
		{
			return DataAccessLayer.Certifications.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of certifications by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName, string operatorType, object value)
		{
			// The operator string is not checked here.
			return DataAccessLayer.Certifications.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of certifications with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.CertificationFields fieldName2, string operatorType2, object value2)
		{
			// Two conditions without a join operand; the data layer decides how they combine.
			return DataAccessLayer.Certifications.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certifications with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName1, string operatorType1, object value1, string joinOperand, BusinessEntities.Constants.CertificationFields fieldName2, string operatorType2, object value2)
		{
			// The join operand string is forwarded unchanged.
			return DataAccessLayer.Certifications.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certifications with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName1, string operatorType1, object value1, string joinOperand1, BusinessEntities.Constants.CertificationFields fieldName2, string operatorType2, object value2, string joinOperand2, BusinessEntities.Constants.CertificationFields fieldName3, string operatorType3, object value3)
		{
			// joinOperand1 sits between conditions one and two and joinOperand2 between two and
			// three.
			return DataAccessLayer.Certifications.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieve a list of certifications by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName, object value, BusinessEntities.Constants.CertificationFields sortField)
		{
			return DataAccessLayer.Certifications.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of certifications by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Certification> FindBy(BusinessEntities.Constants.CertificationFields fieldName, string operatorType, object value, BusinessEntities.Constants.CertificationFields sortField)
		{
			return DataAccessLayer.Certifications.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a certification.
		/// </summary>
		public static bool Save(ref BusinessEntities.Certification certification)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.Certifications.SelectById(certification.ID) != null)
			{
				success = DataAccessLayer.Certifications.Update(certification);
			}
			else
			{
				// By ref so any new ID is written back to the caller's variable.
				success = DataAccessLayer.Certifications.Insert(ref certification);
			}

			return success;
		}

		/// <summary>
		/// Deletes a certification.
		/// </summary>
		public static bool Delete(BusinessEntities.Certification certification)
		{
			return DataAccessLayer.Certifications.Delete(certification);
		}

		/// <summary>
		/// Deletes all certifications.
		/// </summary>
		public static bool DeleteAll()
		{
			// Unfiltered delete of all certifications; the success flag is returned as is.
			return DataAccessLayer.Certifications.DeleteAll();
		}
	}
}
