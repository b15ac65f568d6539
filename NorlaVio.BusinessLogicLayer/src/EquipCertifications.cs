#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipCertifications.
	/// </summary>
	public class EquipCertifications
	{
		#region GET

		/// <summary>
		/// Returns a list of Certifications
		/// </summary>
		/// 
		/// <returns>List<EquipCertification></returns>
		public static List<EquipCertification> Find()
		{
			// Every certification row is returned without any filter. Callers that need a subset
			// should use FindBy so the criteria reach the data layer.
			return DataAccessLayer.EquipCertifications.SelectAll();
		}

		/// <summary>
		/// Returns a Certification based on ID
		/// </summary>
		/// 
		/// <returns>EquipCertification</returns>
		public static EquipCertification FindByID(int ID)
		{
			// The result is whatever the data layer returns for this ID. Save relies on it being
			// null when no row has the ID.
			return DataAccessLayer.EquipCertifications.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipCertifications equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipCertification></returns>
		public static List<EquipCertification> FindBy(EquipCertificationFields fieldName, object value)
		{
			// Matches on equality only. Use the overload with operatorType for other comparisons.
			return DataAccessLayer.EquipCertifications.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipCertifications based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipCertification></returns>
		public static List<EquipCertification> FindBy(EquipCertificationFields fieldName, string operatorType, object value)
		{
			// operatorType is passed through as a string, so it must be an operator the data layer
			// accepts.
			return DataAccessLayer.EquipCertifications.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipCertification's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipCertification></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipCertification> FindBy(EquipCertificationFields fieldName, object value, EquipCertificationFields sortField)
		{
			return DataAccessLayer.EquipCertifications.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipCertifications 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipCertification></returns>
		public static List<EquipCertification> FindBy(EquipCertificationFields fieldName, string operatorType, object value, EquipCertificationFields sortField)
		{
			// Combines a single filter with a sort. The filter's comparison operator is the
			// caller's choice.
			return DataAccessLayer.EquipCertifications.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an Certification depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipCertification equipcertification)
		{
			// Stays false only if the chosen data-layer call reports failure.
			bool isSuccess = false;

			// The ID decides the path: an existing row is updated, and anything else, including an
			// unsaved entity, is inserted.
			if (DataAccessLayer.EquipCertifications.SelectById(equipcertification.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipCertifications.Update(equipcertification);
			}
			else
			{
				// Insert takes the entity by ref, so the caller's reference may be replaced or
				// refreshed. Save takes ref for the same reason.
				isSuccess = DataAccessLayer.EquipCertifications.Insert(ref equipcertification);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an Certification specified by an Certification object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipCertification equipcertification)
		{
			// Deletes by the entity passed in. No existence check is made here first.
			return DataAccessLayer.EquipCertifications.Delete(equipcertification);
		}

		#endregion DELETE
	}
}
