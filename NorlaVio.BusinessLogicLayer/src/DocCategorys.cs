using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for DocCategorysManager
    /// </summary>
    public class DocCategorys
    {
        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.DocCategory> Find()
        {
            // Straight pass-through to the data layer; the class is named DocCategorys to match
            // the data-layer class it calls.
            return NorlaVio.DataAccessLayer.DocCategorys.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.DocCategory FindByID(System.Int32 ID)
        {
            // Unchecked result; Save relies on null for a missing ID.
            return NorlaVio.DataAccessLayer.DocCategorys.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the DocCategorys table by specifying a value for the fieldName parameter e.g. GetDocCategorysBy(DocCategoryField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocCategory> FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryFields fieldName, object value)
		{
            // Field is limited to DocCategoryFields; the value's type is not checked.
            return NorlaVio.DataAccessLayer.DocCategorys.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the DocCategorys table by specifying a value for the fieldName parameter e.g. GetDocCategorysBy(DocCategoryField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocCategory> FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryFields fieldName, string operatorType, object value)
		{
            // operatorType is forwarded unchecked; no multi-condition overloads here.
            return NorlaVio.DataAccessLayer.DocCategorys.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the DocCategorys table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocCategoryField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocCategory> FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryFields fieldName, object value, NorlaVio.BusinessEntities.Constants.DocCategoryFields sortField)
		{
            // Results are ordered by sortField.
            return NorlaVio.DataAccessLayer.DocCategorys.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the DocCategorys table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocCategoryField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocCategory> FindBy(NorlaVio.BusinessEntities.Constants.DocCategoryFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.DocCategoryFields sortField)
		{
			return NorlaVio.DataAccessLayer.DocCategorys.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire DocCategory record into the DocCategorys table
		/// </summary>
		/// <param name="doccategory"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.DocCategory doccategory)
        {
            // Stays false unless a write succeeds.
            bool success = false;
            // Update an existing ID, else insert; one extra read per save.
            if(NorlaVio.DataAccessLayer.DocCategorys.SelectById(doccategory.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.DocCategorys.Update(doccategory);
            }
            else
            {
                // By ref so values assigned on insert reach the caller.
                success = NorlaVio.DataAccessLayer.DocCategorys.Insert(ref doccategory);
            }

            return success;
        }


        /// <summary>
        /// Deletes the DocCategory entry provided from the database
        /// </summary>
        /// <param name="doccategory"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DocCategory doccategory)
        {
            // Data-layer result returned as is.
            return NorlaVio.DataAccessLayer.DocCategorys.Delete(doccategory);
        }
    }
}
