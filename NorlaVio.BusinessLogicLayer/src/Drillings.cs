#region Using Directives

using System.Collections.Generic;
using System.Web;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessEntities;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer Class for Drillings
	/// </summary>
	public class Drillings
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<Drilling> Find()
		{
			// Returns every drilling record, with no filter applied.
			return DataAccessLayer.Drillings.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static Drilling FindByID(int ID)
		{
			// Save treats a null result from this lookup as a new record.
			return DataAccessLayer.Drillings.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Drilling> FindBy(DrillingFields fieldName,object value)
		{
            // The field and value are forwarded unchanged to the data layer.
            return DataAccessLayer.Drillings.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Drilling> FindBy(DrillingFields fieldName1, object value1, DrillingFields fieldName2,object value2)
		{
            // The two field/value pairs are passed on together. The data layer defines how they
            // combine.
            return DataAccessLayer.Drillings.SelectBy(fieldName1, value1, fieldName2, value2);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Drilling> FindBy(DrillingFields fieldName, string operatorType, object value)
		{
            return DataAccessLayer.Drillings.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Drilling> FindBy(DrillingFields fieldName, object value, DrillingFields sortField)
		{
            return DataAccessLayer.Drillings.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Drilling> FindBy(DrillingFields fieldName, string operatorType, object value, DrillingFields sortField)
		{
            return DataAccessLayer.Drillings.SelectBy(fieldName, operatorType, value, sortField);
		}
        #endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save Drilling
		/// </summary>
		/// <param name="drilling"></param>
		public static bool Save(ref Drilling drilling)
		{
            // Stays false unless the chosen data-layer call succeeds.
            bool success = false;

			// An existing ID selects an update, and any other ID an insert. Each save reads once
			// first.
			if(DataAccessLayer.Drillings.SelectById(drilling.ID) != null)
			{
				success = DataAccessLayer.Drillings.Update(drilling);
			}
			else
			{
                // The ref parameter lets the insert hand back the stored object to the caller.
                success = DataAccessLayer.Drillings.Insert(ref drilling);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete Drilling 
        /// </summary>
        /// <param name="drilling"></param>
        public static bool Delete(Drilling drilling)
		{
            return DataAccessLayer.Drillings.Delete(drilling);
		}
		#endregion

	}
}
