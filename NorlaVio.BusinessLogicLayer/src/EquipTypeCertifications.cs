#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipTypeCertifications.
	/// </summary>
	public class EquipTypeCertifications
	{
		#region GET

		/// <summary>
		/// Returns a list of TypeCerts
		/// </summary>
		/// 
		/// <returns>List<EquipTypeCertification></returns>
		public static List<EquipTypeCertification> Find()
		{
			// All type certification rows are returned unfiltered. Use FindBy for a subset.
			return DataAccessLayer.EquipTypeCertifications.SelectAll();
		}

		/// <summary>
		/// Returns a TypeCert based on ID
		/// </summary>
		/// 
		/// <returns>EquipTypeCertification</returns>
		public static EquipTypeCertification FindByID(int ID)
		{
			// A null result for an unknown ID is what makes Save insert instead of update.
			return DataAccessLayer.EquipTypeCertifications.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipTypeCertifications equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipTypeCertification></returns>
		public static List<EquipTypeCertification> FindBy(EquipTypeCertificationFields fieldName, object value)
		{
			// Matches by equality only. Use the operatorType overload for other comparisons.
			return DataAccessLayer.EquipTypeCertifications.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipTypeCertifications based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipTypeCertification></returns>
		public static List<EquipTypeCertification> FindBy(EquipTypeCertificationFields fieldName, string operatorType, object value)
		{
			// operatorType is forwarded as a string and must be one the data layer accepts.
			return DataAccessLayer.EquipTypeCertifications.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipTypeCertification's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipTypeCertification></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipTypeCertification> FindBy(EquipTypeCertificationFields fieldName, object value, EquipTypeCertificationFields sortField)
		{
			// Equality filter combined with a sort field.
			return DataAccessLayer.EquipTypeCertifications.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipTypeCertifications 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipTypeCertification></returns>
		public static List<EquipTypeCertification> FindBy(EquipTypeCertificationFields fieldName, string operatorType, object value, EquipTypeCertificationFields sortField)
		{
			// Caller-chosen operator plus a sort field, passed through unchanged.
			return DataAccessLayer.EquipTypeCertifications.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an TypeCert depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipTypeCertification equiptypecert)
		{
			// Receives the result of whichever write runs.
			bool isSuccess = false;

			// An existing row with the ID means update. Otherwise, including for a new entity, the
			// record is inserted.
			if (DataAccessLayer.EquipTypeCertifications.SelectById(equiptypecert.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipTypeCertifications.Update(equiptypecert);
			}
			else
			{
				// Insert takes the entity by ref, so the caller's reference may be replaced with
				// the stored version.
				isSuccess = DataAccessLayer.EquipTypeCertifications.Insert(ref equiptypecert);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an TypeCert specified by an TypeCert object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipTypeCertification equiptypecert)
		{
			// Deletes without a prior lookup. The data layer's result is returned directly.
			return DataAccessLayer.EquipTypeCertifications.Delete(equiptypecert);
		}

		#endregion DELETE
	}
}
