namespace NorlaVio.BusinessLogicLayer
{
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    
	/// <summary>
	/// Business logic manager for CrewType objects.
	/// </summary>
	public class CrewTypes
	{
		/// <summary>
		/// Get all CrewTypes
		/// </summary>
		public static List<CrewType> Find() 
		{
			return NorlaVio.DataAccessLayer.CrewTypes.SelectAll();
		}

		/// <summary>
		/// Get a CrewType by ID
		/// </summary>
		public static CrewType FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.CrewTypes.SelectById(ID);
		}

		/// <summary>
		/// Get CrewTypes by custom searching
		/// </summary>
		public static List<CrewType> FindBy(NorlaVio.BusinessEntities.Constants.CrewTypeFields fieldName, object value) 
		{
			return NorlaVio.DataAccessLayer.CrewTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Get CrewTypes by custom searching
		/// </summary>
		public static List<CrewType> FindBy(NorlaVio.BusinessEntities.Constants.CrewTypeFields fieldName, string operatorType, object value)
		{
			// Crew types offer only one-condition searches, with no multi-condition overloads.
			return NorlaVio.DataAccessLayer.CrewTypes.SelectBy(fieldName, operatorType, value);
		}
    
        
        /// <summary>
        /// Get CrewTypes by custom searching with sort field
        /// </summary>
		public static List<CrewType> FindBy(NorlaVio.BusinessEntities.Constants.CrewTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CrewTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.CrewTypes.SelectBy(fieldName, value, sortField);
		}
        
		/// <summary>
        /// Get CrewTypes by custom searching with sort field
        /// </summary>
		public static List<CrewType> FindBy(NorlaVio.BusinessEntities.Constants.CrewTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CrewTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.CrewTypes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Save Changes of CrewType
		/// </summary>
		public static bool Save(ref CrewType crewtype)
		{
		    bool ret = false;            
		    
			// The existence of a record with this ID picks update over insert, so the ID must be
			// set correctly before saving.
			if (NorlaVio.DataAccessLayer.CrewTypes.SelectById(crewtype.ID) != null)
			{
			    ret = NorlaVio.DataAccessLayer.CrewTypes.Update(crewtype);
			}
			else
			{
			    // Insert by ref lets the caller's variable be replaced, for example with one
			    // holding a generated ID.
			    ret = NorlaVio.DataAccessLayer.CrewTypes.Insert(ref crewtype);
			}
			return ret;
		}

		/// <summary>
		/// Delete CrewType
		/// </summary>
		public static bool Delete(CrewType crewtype)
		{
		    // This class has no DeleteAll, so records can only be removed one at a time.
		    return NorlaVio.DataAccessLayer.CrewTypes.Delete(crewtype);
		}

	}
}
