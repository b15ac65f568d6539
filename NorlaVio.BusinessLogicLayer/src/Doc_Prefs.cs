using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for Doc_PrefsManager
    /// </summary>
    public class Doc_Prefs
    {


        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Doc_Prefs> Find()
        {
            // Straight pass-through to the data layer.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.Doc_Prefs FindByID(System.Int32 ID)
        {
            // Result is unchecked; Save depends on null for a missing ID.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying a value for the fieldName parameter e.g. GetDoc_PrefssBy(Doc_PrefsField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName, object value)
		{
            // Field is restricted to Doc_PrefsFields; the value is untyped.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying a value for the fieldName parameter e.g. GetDoc_PrefssBy(Doc_PrefsField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName, string operatorType, object value)
		{
            // operatorType is a free string passed through.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying 2 fields and values, using AND i.e. GetDoc_PrefssBy(Doc_PrefsField.fieldName1, operatorType1, value1, fieldName2, operatorType2, value2).. (from gui - use enum.getnames method for each dd list)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName2, string operatorType2, object value2)
		{
            // The two conditions are always combined with AND.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying 2 fields and values, and the operand (AND/ OR) i.e. GetDoc_PrefssBy(Doc_PrefsField.fieldName1, operatorType1, value1, operand, fieldName2, operatorType2, value2)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName2, string operatorType2, object value2)
		{
            // joinOperand is not validated here.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying 3 fields and values, and the operand (AND/ OR) i.e. GetDoc_PrefssBy(Doc_PrefsField.fieldName1, operatorType1, value1, operand1, fieldName2, operatorType2, value2, operand2, fieldName3, operatorType3, value3)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
        /// <param name="joinOperand2"></param>
		/// <param name="fieldName3"></param>
		/// <param name="operatorType3"></param>
		/// <param name="value3"></param>
        public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName3, string operatorType3, object value3)
		{
            // Operands apply between conditions 1-2 and 2-3 in order.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsField.fieldName, value, NorlaVio.BusinessEntities.Constants.Doc_PrefsField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName, object value, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields sortField)
		{
            // Ordering follows sortField.
            return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the Doc_Prefs table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsField.fieldName, value, NorlaVio.BusinessEntities.Constants.Doc_PrefsField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.Doc_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.Doc_PrefsFields sortField)
		{
			return NorlaVio.DataAccessLayer.Doc_Prefs.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire Doc_Prefs record into the Doc_Prefs table
		/// </summary>
		/// <param name="doc_prefs"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.Doc_Prefs doc_prefs)
        {
            // Stays false unless a write succeeds.
            bool success = false;
            // Upsert on ID: update an existing row, else insert; one extra read per save.
            if(NorlaVio.DataAccessLayer.Doc_Prefs.SelectById(doc_prefs.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.Doc_Prefs.Update(doc_prefs);
            }
            else
            {
                // By ref so values set by the insert come back to the caller.
                success = NorlaVio.DataAccessLayer.Doc_Prefs.Insert(ref doc_prefs);
            }

            return success;
        }


        /// <summary>
        /// Deletes the Doc_Prefs entry provided from the database
        /// </summary>
        /// <param name="doc_prefs"></param>
        public static bool Delete(NorlaVio.BusinessEntities.Doc_Prefs doc_prefs)
        {
            // Data-layer result returned unchanged.
            return NorlaVio.DataAccessLayer.Doc_Prefs.Delete(doc_prefs);
        }


        /// <summary>
        /// Deletes all the doc_prefss from the table
        /// </summary>
        public static bool DeleteAll()
        {
            // Removes all rows, including row 1 that GetField reads.
            return NorlaVio.DataAccessLayer.Doc_Prefs.DeleteAll();
        }



        /// <summary>
        /// Gets a specific column from the Doc_Prefs table.
        /// </summary>
        public static object GetField(NorlaVio.BusinessEntities.Constants.Doc_PrefsFields fieldName)
        {
            // Create a value to return
            object returnValue = null;

            // Get the object associated with the field passed in
            NorlaVio.BusinessEntities.Doc_Prefs record = NorlaVio.BusinessLogicLayer.Doc_Prefs.FindByID(1);

            // Return the appropriate field
            switch(fieldName)
            {
      
                // Boxed to object; callers cast to the property's type.
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.ID:
      
                    // record is the row with ID 1 and is not null-checked; a missing row throws
                    // here.
                    returnValue = record.ID;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.Organisation:
      
                    returnValue = record.Organisation;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.LastDocNum:
      
                    // Returns the stored value only; nothing here advances or reserves a number.
                    returnValue = record.LastDocNum;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.LastDocDate:
      
                    returnValue = record.LastDocDate;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocPrefix:
      
                    returnValue = record.DocPrefix;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.AutoDocNum:
      
                    returnValue = record.AutoDocNum;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.AutoDocEmail:
      
                    returnValue = record.AutoDocEmail;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocEveryChange:
      
                    returnValue = record.DocEveryChange;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocClientNotif:
      
                    returnValue = record.DocClientNotif;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocSuperNotif:
      
                    returnValue = record.DocSuperNotif;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocNotificationEmails:
      
                    returnValue = record.DocNotificationEmails;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DocForm:
      
                    returnValue = record.DocForm;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Doc_PrefsFields.DeleteFileFromFolder:
      
                    returnValue = record.DeleteFileFromFolder;
                    break;
                	
                
                // Fields without a case return null.
                default:
                    break;                    
            }
            return returnValue;
        }

    }
}
