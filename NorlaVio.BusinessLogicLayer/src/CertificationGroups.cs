using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the certification groups.
	/// </summary>
	public class CertificationGroups
	{
		/// <summary>
		/// Retrieve a list of certification groups.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> Find()
		{
			// Pure pass-through to the data layer.
			return DataAccessLayer.CertificationGroups.SelectAll();
		}

		/// <summary>
		/// Gets a certification group.
		/// </summary>
		public static BusinessEntities.CertificationGroup FindByID(int ID)
		{
			return DataAccessLayer.CertificationGroups.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of certification groups by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName, object value)
		{
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of certification groups by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName, string operatorType, object value)
		{
			// The operator string is forwarded as given to the data layer.
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of certification groups with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.CertificationGroupFields fieldName2, string operatorType2, object value2)
		{
			// Two conditions with no join operand; combining them is left to the data layer.
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certification groups with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName1, string operatorType1, object value1, string joinOperand, BusinessEntities.Constants.CertificationGroupFields fieldName2, string operatorType2, object value2)
		{
			// The join operand string links the two conditions and is not validated at this layer.
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of certification groups with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName1, string operatorType1, object value1, string joinOperand1, BusinessEntities.Constants.CertificationGroupFields fieldName2, string operatorType2, object value2, string joinOperand2, BusinessEntities.Constants.CertificationGroupFields fieldName3, string operatorType3, object value3)
		{
			// The two join operands apply in order: the first between conditions one and two, the
			// second between two and three.
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieve a list of certification groups by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName, object value, BusinessEntities.Constants.CertificationGroupFields sortField)
		{
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of certification groups by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CertificationGroup> FindBy(BusinessEntities.Constants.CertificationGroupFields fieldName, string operatorType, object value, BusinessEntities.Constants.CertificationGroupFields sortField)
		{
			// Filter and sort are both done by the data layer.
			return DataAccessLayer.CertificationGroups.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a certification group.
		/// </summary>
		public static bool Save(ref BusinessEntities.CertificationGroup certificationgroup)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.CertificationGroups.SelectById(certificationgroup.ID) != null)
			{
				success = DataAccessLayer.CertificationGroups.Update(certificationgroup);
			}
			else
			{
				// By ref so the stored object, with any assigned ID, replaces the caller's.
				success = DataAccessLayer.CertificationGroups.Insert(ref certificationgroup);
			}

			return success;
		}

		/// <summary>
		/// Deletes a certification group.
		/// </summary>
		public static bool Delete(BusinessEntities.CertificationGroup certificationgroup)
		{
			return DataAccessLayer.CertificationGroups.Delete(certificationgroup);
		}

		/// <summary>
		/// Deletes all certification groups.
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes every group unconditionally; the returned flag comes straight from the data
			// layer.
			return DataAccessLayer.CertificationGroups.DeleteAll();
		}
	}
}
