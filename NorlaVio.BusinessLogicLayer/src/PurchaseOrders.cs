/*
 * Routes purchase order reads and writes to DataAccessLayer.PurchaseOrders, passing arguments
 * through in their original order and returning the data layer's results. Filters take one to four
 * conditions, each a field, an operator string and a value, and there are one-field forms that add
 * a sort field. Save looks the order up by ID and chooses Update or Insert depending on whether a
 * row comes back.
 */
#region Using Statements

using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;


#endregion

namespace NorlaVio.BusinessLogicLayer
{
    public class PurchaseOrders
    {
        #region  Select Methods

        public static List<PurchaseOrder> Find()
        {
            return DataAccessLayer.PurchaseOrders.SelectAll();
        }
        
        public static PurchaseOrder FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.PurchaseOrders.SelectById(ID);
        }

        public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName, object value)
        {
            return DataAccessLayer.PurchaseOrders.SelectBy(fieldName, value);  
        }

        public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.PurchaseOrders.SelectBy(fieldName, operatorType, value);
        }

		/// <summary>
		/// Two field/operator/value conditions with no join operand; how they combine is decided in
		/// the data layer.
		/// </summary>
		public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName, string operatorType, object value, PurchaseOrderFields fieldName2, string operatorType2, object value2)
		{
			return DataAccessLayer.PurchaseOrders.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Three conditions, passed in the same field, operator, value order as the two-condition
		/// form.
		/// </summary>
		public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName1, string operatorType1, object value1, PurchaseOrderFields fieldName2, string operatorType2, object value2, PurchaseOrderFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.PurchaseOrders.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Four conditions, each passed by position. Because each value parameter is object, a
		/// value swapped with an operator string still compiles but changes the query.
		/// </summary>
		public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName1, string operatorType1, object value1, PurchaseOrderFields fieldName2, string operatorType2, object value2, PurchaseOrderFields fieldName3, string operatorType3, object value3, PurchaseOrderFields fieldName4, string operatorType4, object value4)
		{
			return DataAccessLayer.PurchaseOrders.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2, fieldName3, operatorType3, value3, fieldName4, operatorType4, value4);
		}		

        /// <summary>
        /// Sorting is available only with a single condition; the multi-condition overloads take no
        /// sort field.
        /// </summary>
        public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName, object value, PurchaseOrderFields sortField)
        {
            return DataAccessLayer.PurchaseOrders.SelectBy(fieldName, value, sortField);
        }

        public static List<PurchaseOrder> FindBy(PurchaseOrderFields fieldName, string operatorType, object value, PurchaseOrderFields sortField)
        {
            return DataAccessLayer.PurchaseOrders.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the PurchaseOrders table. </para>
        /// </summary>
        /// <param name="purchaseorder">PurchaseOrder record to be inserted or updated.</param>
        public static Boolean Save(ref PurchaseOrder purchaseorder)
        {
            Boolean result = false;

            // A non-null lookup by ID routes to Update, and a null one routes to Insert.
            if (DataAccessLayer.PurchaseOrders.SelectById(purchaseorder.ID) != null)
            {
                result = DataAccessLayer.PurchaseOrders.Update(purchaseorder);
            }
            else
            {
                // Insert takes the order by ref, which lets it hand a different entity back
                // through Save's ref parameter.
                result = DataAccessLayer.PurchaseOrders.Insert(ref purchaseorder);
            }
            return result; 
        }
        
        public static Boolean Delete(PurchaseOrder purchaseorder)
        {
            return DataAccessLayer.PurchaseOrders.Delete(purchaseorder);
        }

        #endregion
            
    }
}
