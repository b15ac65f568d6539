using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
	/// Contains the business-layer logic for the blast explosives.
	/// </summary>
    public class BlastExplosives
    {
		/// <summary>
		/// Retrieve a list of blast explosives.
		/// </summary>
		public static List<BusinessEntities.BlastExplosive> Find()
		{
			// Pure pass-through to the data layer; no checks are added at this level.
			return DataAccessLayer.BlastExplosives.SelectAll();
		}

		/// <summary>
		/// Gets a blast explosive.
		/// </summary>
		public static BusinessEntities.BlastExplosive FindByID(int ID)
		{
			return DataAccessLayer.BlastExplosives.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of blast explosives by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.BlastExplosive> FindBy(BusinessEntities.Constants.BlastExplosiveFields fieldName, object value)
		{
			return DataAccessLayer.BlastExplosives.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of blast explosives by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.BlastExplosive> FindBy(BusinessEntities.Constants.BlastExplosiveFields fieldName, string operatorType, object value)
		{
			// The operator string is forwarded unchanged for the data layer to interpret.
			return DataAccessLayer.BlastExplosives.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of blast explosives by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.BlastExplosive> FindBy(BusinessEntities.Constants.BlastExplosiveFields fieldName, object value, BusinessEntities.Constants.BlastExplosiveFields sortField)
		{
			return DataAccessLayer.BlastExplosives.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of blast explosives by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.BlastExplosive> FindBy(BusinessEntities.Constants.BlastExplosiveFields fieldName, string operatorType, object value, BusinessEntities.Constants.BlastExplosiveFields sortField)
		{
			// Filter and sort are both applied by the data layer; sort direction is not set here.
			return DataAccessLayer.BlastExplosives.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a blast explosive.
		/// </summary>
		public static bool Save(ref BusinessEntities.BlastExplosive blastexplosive)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.BlastExplosives.SelectById(blastexplosive.ID) != null)
			{
				success = DataAccessLayer.BlastExplosives.Update(blastexplosive);
			}
			else
			{
				// By ref so the stored record, including any assigned ID, replaces the caller's
				// object.
				success = DataAccessLayer.BlastExplosives.Insert(ref blastexplosive);
			}

			return success;
		}

		/// <summary>
		/// Deletes a blast explosive.
		/// </summary>
		public static bool Delete(BusinessEntities.BlastExplosive blastexplosive)
		{
			// The data layer's result is returned unchanged.
			return DataAccessLayer.BlastExplosives.Delete(blastexplosive);
		}
    }
}
