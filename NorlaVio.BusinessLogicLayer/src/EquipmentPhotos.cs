#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentPhotos.
	/// </summary>
	public class EquipmentPhotos
	{
		#region GET

		/// <summary>
		/// Returns a list of Photos
		/// </summary>
		/// 
		/// <returns>List<EquipmentPhoto></returns>
		public static List<EquipmentPhoto> Find()
		{
			// Returns all photo rows unfiltered. Use FindBy to narrow the set before it leaves the
			// data layer.
			return DataAccessLayer.EquipmentPhotos.SelectAll();
		}

		/// <summary>
		/// Returns a Photo based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentPhoto</returns>
		public static EquipmentPhoto FindByID(int ID)
		{
			// Null here for an unknown ID is what sends Save down the insert path.
			return DataAccessLayer.EquipmentPhotos.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentPhotos equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentPhoto></returns>
		public static List<EquipmentPhoto> FindBy(EquipmentPhotoFields fieldName, object value)
		{
			// Equality match only. Use the operatorType overload for other comparisons.
			return DataAccessLayer.EquipmentPhotos.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentPhotos based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentPhoto></returns>
		public static List<EquipmentPhoto> FindBy(EquipmentPhotoFields fieldName, string operatorType, object value)
		{
			// The operator is a free string passed straight to the data layer.
			return DataAccessLayer.EquipmentPhotos.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentPhoto's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentPhoto></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentPhoto> FindBy(EquipmentPhotoFields fieldName, object value, EquipmentPhotoFields sortField)
		{
			return DataAccessLayer.EquipmentPhotos.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentPhotos 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipmentPhoto></returns>
		public static List<EquipmentPhoto> FindBy(EquipmentPhotoFields fieldName, string operatorType, object value, EquipmentPhotoFields sortField)
		{
			// Single filter with a sort. The comparison operator is supplied by the caller.
			return DataAccessLayer.EquipmentPhotos.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an Photo depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentPhoto equipmentPhoto)
		{
			// Reflects only the write that actually runs.
			bool isSuccess = false;

			// The existence of the ID picks update over insert. New photos take the else branch.
			if (DataAccessLayer.EquipmentPhotos.SelectById(equipmentPhoto.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentPhotos.Update(equipmentPhoto);
			}
			else
			{
				// Ref lets the data layer hand back the inserted photo, so callers should use the
				// returned reference afterwards.
				isSuccess = DataAccessLayer.EquipmentPhotos.Insert(ref equipmentPhoto);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an Photo specified by an Photo object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentPhoto equipmentPhoto)
		{
			// Deletes without checking first. The bool comes straight from the data layer.
			return DataAccessLayer.EquipmentPhotos.Delete(equipmentPhoto);
		}

		#endregion DELETE
	}
}
