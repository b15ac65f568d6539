using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for DocGroupsManager
    /// </summary>
    public class DocGroups
    {
        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.DocGroup> Find()
        {
            // Passes straight through to the data layer with no filtering.
            return NorlaVio.DataAccessLayer.DocGroups.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.DocGroup FindByID(System.Int32 ID)
        {
            // The data layer's result is passed back as is; Save relies on null meaning no such
            // ID.
            return NorlaVio.DataAccessLayer.DocGroups.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the DocGroups table by specifying a value for the fieldName parameter e.g. GetDocGroupssBy(DocGroupField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocGroup> FindBy(NorlaVio.BusinessEntities.Constants.DocGroupFields fieldName, object value)
		{
            // Field is limited to DocGroupFields; the value's type is not checked.
            return NorlaVio.DataAccessLayer.DocGroups.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the DocGroups table by specifying a value for the fieldName parameter e.g. GetDocGroupssBy(DocGroupField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocGroup> FindBy(NorlaVio.BusinessEntities.Constants.DocGroupFields fieldName, string operatorType, object value)
		{
            // operatorType is forwarded unchecked; this class has no multi-condition overloads.
            return NorlaVio.DataAccessLayer.DocGroups.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the DocGroups table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.DocGroupField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocGroupField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocGroup> FindBy(NorlaVio.BusinessEntities.Constants.DocGroupFields fieldName, object value, NorlaVio.BusinessEntities.Constants.DocGroupFields sortField)
		{
            // sortField orders the result list.
            return NorlaVio.DataAccessLayer.DocGroups.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the DocGroups table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.DocGroupField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocGroupField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocGroup> FindBy(NorlaVio.BusinessEntities.Constants.DocGroupFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.DocGroupFields sortField)
		{
			return NorlaVio.DataAccessLayer.DocGroups.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire DocGroup record into the DocGroups table
		/// </summary>
		/// <param name="docgroup"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.DocGroup docgroup)
        {
            // Stays false unless Update or Insert reports success.
            bool success = false;
            // Chooses update or insert by whether the ID already exists, costing an extra read.
            if(NorlaVio.DataAccessLayer.DocGroups.SelectById(docgroup.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.DocGroups.Update(docgroup);
            }
            else
            {
                // By ref so the inserted record, for example a new ID, is seen by the caller.
                success = NorlaVio.DataAccessLayer.DocGroups.Insert(ref docgroup);
            }

            return success;
        }


        /// <summary>
        /// Deletes the DocGroup entry provided from the database
        /// </summary>
        /// <param name="docgroup"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DocGroup docgroup)
        {
            // The result is returned as the data layer reports it; this class offers no DeleteAll.
            return NorlaVio.DataAccessLayer.DocGroups.Delete(docgroup);
        }
    }
}
