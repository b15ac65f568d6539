using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for Customer_PrefsManager
    /// </summary>
    public class Customer_Prefs
    {


        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.Customer_Prefs> Find()
        {
            // Passes straight through to the data layer; any ordering or empty-table behaviour
            // comes from there, not from this class.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.Customer_Prefs FindByID(System.Int32 ID)
        {
            // The result is passed back unchecked, so a missing ID gives whatever SelectById
            // returns for no match; Save treats that result being null as "not present".
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying a value for the fieldName parameter e.g. GetCustomer_PrefssBy(Customer_PrefsField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName, object value)
		{
            // Field choice is limited to the Customer_PrefsFields enum, but value is an untyped
            // object, so its fit to the column is left to the data layer.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying a value for the fieldName parameter e.g. GetCustomer_PrefssBy(Customer_PrefsField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName, string operatorType, object value)
		{
            // operatorType is a free string handed on unchanged; nothing here limits which
            // comparison operators are accepted.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying 2 fields and values, using AND i.e. GetCustomer_PrefssBy(Customer_PrefsField.fieldName1, operatorType1, value1, fieldName2, operatorType2, value2).. (from gui - use enum.getnames method for each dd list)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2, object value2)
		{
            // The two conditions are always combined with AND; use the joinOperand overload when
            // OR is needed.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying 2 fields and values, and the operand (AND/ OR) i.e. GetCustomer_PrefssBy(Customer_PrefsField.fieldName1, operatorType1, value1, operand, fieldName2, operatorType2, value2)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2, object value2)
		{
            // joinOperand is passed through as given; no check here that it is AND or OR.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying 3 fields and values, and the operand (AND/ OR) i.e. GetCustomer_PrefssBy(Customer_PrefsField.fieldName1, operatorType1, value1, operand1, fieldName2, operatorType2, value2, operand2, fieldName3, operatorType3, value3)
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
        public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName3, string operatorType3, object value3)
		{
            // Conditions are passed in order 1, 2, 3 with their two operands; how mixed AND and OR
            // group is decided by the data layer.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsField.fieldName, value, NorlaVio.BusinessEntities.Constants.Customer_PrefsField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName, object value, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields sortField)
		{
            // Only the filter value is matched here; sortField decides the order of the returned
            // list.
            return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the Customer_Prefs table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsField.fieldName, value, NorlaVio.BusinessEntities.Constants.Customer_PrefsField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.Customer_Prefs> FindBy(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.Customer_PrefsFields sortField)
		{
			return NorlaVio.DataAccessLayer.Customer_Prefs.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire Customer_Prefs record into the Customer_Prefs table
		/// </summary>
		/// <param name="customer_prefs"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.Customer_Prefs customer_prefs)
        {
            // Stays false unless the chosen Update or Insert reports success.
            bool success = false;
            // Upsert keyed on ID: an existing row is updated, otherwise a new row is inserted.
            // This costs an extra read before every write.
            if(NorlaVio.DataAccessLayer.Customer_Prefs.SelectById(customer_prefs.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.Customer_Prefs.Update(customer_prefs);
            }
            else
            {
                // Passed by ref so the data layer can hand back the inserted record, for example
                // with a new ID, to the caller's variable.
                success = NorlaVio.DataAccessLayer.Customer_Prefs.Insert(ref customer_prefs);
            }

            return success;
        }


        /// <summary>
        /// Deletes the Customer_Prefs entry provided from the database
        /// </summary>
        /// <param name="customer_prefs"></param>
        public static bool Delete(NorlaVio.BusinessEntities.Customer_Prefs customer_prefs)
        {
            // Which row goes is decided by the data layer from the entity given; the bool result
            // is passed back unchanged.
            return NorlaVio.DataAccessLayer.Customer_Prefs.Delete(customer_prefs);
        }


        /// <summary>
        /// Deletes all the customer_prefss from the table
        /// </summary>
        public static bool DeleteAll()
        {
            // Removes every preferences row, including the one with ID 1 that GetField reads from.
            return NorlaVio.DataAccessLayer.Customer_Prefs.DeleteAll();
        }



        /// <summary>
        /// Gets a specific column from the Customer_Prefs table.
        /// </summary>
        public static object GetField(NorlaVio.BusinessEntities.Constants.Customer_PrefsFields fieldName)
        {
            // Create a value to return
            object returnValue = null;

            // Get the object associated with the field passed in
            NorlaVio.BusinessEntities.Customer_Prefs record = NorlaVio.BusinessLogicLayer.Customer_Prefs.FindByID(1);

            // Return the appropriate field
            switch(fieldName)
            {
      
                // Each case boxes the property into object, so callers must cast back to the
                // field's own type.
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.ID:
      
                    // record comes from FindByID(1) with no null check; if no row has ID 1,
                    // reading any field here throws.
                    returnValue = record.ID;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.TradingAs:
      
                    returnValue = record.TradingAs;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.LastCustomerID:
      
                    returnValue = record.LastCustomerID;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.Prefix:
      
                    returnValue = record.Prefix;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.LastContactDate:
      
                    returnValue = record.LastContactDate;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.DaysNoContact:
      
                    returnValue = record.DaysNoContact;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.SingleCustomer:
      
                    returnValue = record.SingleCustomer;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.CRUDForm:
      
                    returnValue = record.CRUDForm;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.DefaultTab:
      
                    returnValue = record.DefaultTab;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.EnforceQA:
      
                    returnValue = record.EnforceQA;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.NotificationEmails:
      
                    returnValue = record.NotificationEmails;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.AutoEdit:
      
                    returnValue = record.AutoEdit;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.AutoConfirm:
      
                    returnValue = record.AutoConfirm;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.AutoEmail:
      
                    returnValue = record.AutoEmail;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.AutoClose:
      
                    returnValue = record.AutoClose;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.EncryptCCDetails:
      
                    returnValue = record.EncryptCCDetails;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.Customer_PrefsFields.EncryptionKey:
      
                    returnValue = record.EncryptionKey;
                    break;
                	
                
                // An enum value with no case here leaves returnValue null, so a new field added to
                // the enum reads as null until a case is added.
                default:
                    break;                    
            }
            return returnValue;
        }

    }
}
