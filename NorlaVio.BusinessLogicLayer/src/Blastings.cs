using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
	/// Contains the business-layer logic for the blastings.
	/// </summary>
    public class Blastings
    {
		/// <summary>
		/// Retrieve a list of blastings.
		/// </summary>
		public static List<BusinessEntities.Blasting> Find()
		{
			// Pure pass-through to the data layer, unfiltered.
			return DataAccessLayer.Blastings.SelectAll();
		}

		/// <summary>
		/// Gets a blasting.
		/// </summary>
		public static BusinessEntities.Blasting FindByID(int ID)
		{
			return DataAccessLayer.Blastings.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of blastings by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Blasting> FindBy(BusinessEntities.Constants.BlastingFields fieldName, object value)
		{
			return DataAccessLayer.Blastings.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of blastings by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Blasting> FindBy(BusinessEntities.Constants.BlastingFields fieldName, string operatorType, object value)
		{
			// The operator string is not checked at this layer.
			return DataAccessLayer.Blastings.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of blastings by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Blasting> FindBy(BusinessEntities.Constants.BlastingFields fieldName, object value, BusinessEntities.Constants.BlastingFields sortField)
		{
			return DataAccessLayer.Blastings.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of blastings by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Blasting> FindBy(BusinessEntities.Constants.BlastingFields fieldName, string operatorType, object value, BusinessEntities.Constants.BlastingFields sortField)
		{
			// The sort field is forwarded as is.
			return DataAccessLayer.Blastings.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a blasting.
		/// </summary>
		public static bool Save(ref BusinessEntities.Blasting blasting)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.Blastings.SelectById(blasting.ID) != null)
			{
				success = DataAccessLayer.Blastings.Update(blasting);
			}
			else
			{
				// By ref so any ID assigned on insert is seen by the caller.
				success = DataAccessLayer.Blastings.Insert(ref blasting);
			}

			return success;
		}

		/// <summary>
		/// Deletes a blasting.
		/// </summary>
		public static bool Delete(BusinessEntities.Blasting blasting)
		{
			// Returns whatever the data layer reports.
			return DataAccessLayer.Blastings.Delete(blasting);
		}
    }
}
