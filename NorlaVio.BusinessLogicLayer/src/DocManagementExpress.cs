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
	/// Business Logic Layer Class for DocManagementExpress
	/// </summary>
	public class DocManagementExpress
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagementExpress> Find()
		{
			// Returns every record through the express data-layer class.
			return DataAccessLayer.DocManagementExpress.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static NorlaVio.BusinessEntities.DocManagementExpress FindByID(int ID)
		{
			// Save uses a null result from this lookup to choose insert.
			return DataAccessLayer.DocManagementExpress.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagementExpress> FindBy(DocManagementFields fieldName,object value)
		{
            // Filters with the same DocManagementFields enum as the full document class, forwarded
            // unchanged.
            return DataAccessLayer.DocManagementExpress.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagementExpress> FindBy(DocManagementFields fieldName, string operatorType, object value)
		{
            // The operator string is passed through without being checked here.
            return DataAccessLayer.DocManagementExpress.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagementExpress> FindBy(DocManagementFields fieldName, object value, DocManagementFields sortField)
		{
            return DataAccessLayer.DocManagementExpress.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagementExpress> FindBy(DocManagementFields fieldName, string operatorType, object value, DocManagementFields sortField)
		{
            return DataAccessLayer.DocManagementExpress.SelectBy(fieldName, operatorType, value, sortField);
		}
		#endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save DocManagementExpress
		/// </summary>
		/// <param name="docmanagement"></param>
		public static bool Save(ref NorlaVio.BusinessEntities.DocManagementExpress docmanagement)
		{
            // Stays false unless Update or Insert succeeds.
            bool success = false;

			// An existing ID means update, and anything else means insert. This costs one read
			// before each write.
			if(DataAccessLayer.DocManagementExpress.SelectById(docmanagement.ID) != null)
			{
				success = DataAccessLayer.DocManagementExpress.Update(docmanagement);
			}
			else
			{
                // The ref parameter lets the caller receive the object the data layer returns
                // after inserting.
                success = DataAccessLayer.DocManagementExpress.Insert(ref docmanagement);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete DocManagementExpress 
        /// </summary>
        /// <param name="docmanagement"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DocManagementExpress docmanagement)
		{
            // Deletes using the passed entity. Which of its fields identify the row is decided by
            // the data layer.
            return DataAccessLayer.DocManagementExpress.Delete(docmanagement);
		}
		#endregion

	}
}
