using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for DocTypesManager
    /// </summary>
    public class DocTypes
    {
        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.DocType> Find()
        {
            // Straight pass-through to the data layer.
            return NorlaVio.DataAccessLayer.DocTypes.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.DocType FindByID(System.Int32 ID)
        {
            // Unchecked result; Save treats null as "not present".
            return NorlaVio.DataAccessLayer.DocTypes.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the DocTypes table by specifying a value for the fieldName parameter e.g. GetDocTypessBy(DocTypeField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocType> FindBy(NorlaVio.BusinessEntities.Constants.DocTypeFields fieldName, object value)
		{
            // Field is restricted to DocTypeFields; the value is untyped.
            return NorlaVio.DataAccessLayer.DocTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the DocTypes table by specifying a value for the fieldName parameter e.g. GetDocTypessBy(DocTypeField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DocType> FindBy(NorlaVio.BusinessEntities.Constants.DocTypeFields fieldName, string operatorType, object value)
		{
            // operatorType is passed through unchecked; no multi-condition overloads here.
            return NorlaVio.DataAccessLayer.DocTypes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the DocTypes table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.DocTypeField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocTypeField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocType> FindBy(NorlaVio.BusinessEntities.Constants.DocTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.DocTypeFields sortField)
		{
            // sortField sets the result order.
            return NorlaVio.DataAccessLayer.DocTypes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the DocTypes table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.DocTypeField.fieldName, value, NorlaVio.BusinessEntities.Constants.DocTypeField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DocType> FindBy(NorlaVio.BusinessEntities.Constants.DocTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.DocTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.DocTypes.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire DocType record into the DocTypes table
		/// </summary>
		/// <param name="doctype"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.DocType doctype)
        {
            // Stays false unless Update or Insert succeeds.
            bool success = false;
            // Update when the ID exists, otherwise insert; one extra read per save.
            if(NorlaVio.DataAccessLayer.DocTypes.SelectById(doctype.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.DocTypes.Update(doctype);
            }
            else
            {
                // By ref so the caller's variable gets values set during the insert.
                success = NorlaVio.DataAccessLayer.DocTypes.Insert(ref doctype);
            }

            return success;
        }


        /// <summary>
        /// Deletes the DocType entry provided from the database
        /// </summary>
        /// <param name="doctype"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DocType doctype)
        {
            // Data-layer result returned unchanged.
            return NorlaVio.DataAccessLayer.DocTypes.Delete(doctype);
        }

    }
}
