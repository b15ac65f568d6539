/*
 * Delegates purchase order item queries and writes to DataAccessLayer.PurchaseOrderItems without
 * altering arguments or results. Beyond the one-field filters, it offers a two-condition search.
 * Each condition has its own field, operator and value, and a caller-supplied operand string joins
 * the two. Save reads the item by ID, updates it when found, and otherwise inserts it by ref.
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
    public class PurchaseOrderItems
    {
        #region  Select Methods

        public static List<PurchaseOrderItem> Find()
        {
            return DataAccessLayer.PurchaseOrderItems.SelectAll();
        }
        
        public static PurchaseOrderItem FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.PurchaseOrderItems.SelectById(ID);
        }

        public static List<PurchaseOrderItem> FindBy(PurchaseOrderItemFields fieldName, object value)
        {
            return DataAccessLayer.PurchaseOrderItems.SelectBy(fieldName, value);  
        }

        public static List<PurchaseOrderItem> FindBy(PurchaseOrderItemFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.PurchaseOrderItems.SelectBy(fieldName, operatorType, value);
        }

        public static List<PurchaseOrderItem> FindBy(PurchaseOrderItemFields fieldName, object value, PurchaseOrderItemFields sortField)
        {
            return DataAccessLayer.PurchaseOrderItems.SelectBy(fieldName, value, sortField);
        }

        public static List<PurchaseOrderItem> FindBy(PurchaseOrderItemFields fieldName, string operatorType, object value, PurchaseOrderItemFields sortField)
        {
            return DataAccessLayer.PurchaseOrderItems.SelectBy(fieldName, operatorType, value, sortField);
        }
        
		/// <summary>
		/// Two conditions, each a field, an operator string and a value, are combined by
		/// joinOperand. All seven arguments go to the data layer in the same order, and none of the
		/// strings is checked here.
		/// </summary>
		public static List<PurchaseOrderItem> FindBy(PurchaseOrderItemFields fieldName1, string operatorType1, object value1, string joinOperand, PurchaseOrderItemFields fieldName2, string operatorType2, object value2)
		{
			return DataAccessLayer.PurchaseOrderItems.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the PurchaseOrderItems table. </para>
        /// </summary>
        /// <param name="purchaseorderitem">PurchaseOrderItem record to be inserted or updated.</param>
        public static Boolean Save(ref PurchaseOrderItem purchaseorderitem)
        {
            Boolean result = false;

            // Existence is tested on ID: a non-null result selects Update, and null selects
            // Insert.
            if (DataAccessLayer.PurchaseOrderItems.SelectById(purchaseorderitem.ID) != null)
            {
                result = DataAccessLayer.PurchaseOrderItems.Update(purchaseorderitem);
            }
            else
            {
                // The by-ref call allows Insert to reassign the item the caller passed to Save.
                result = DataAccessLayer.PurchaseOrderItems.Insert(ref purchaseorderitem);
            }
            return result; 
        }
        
        /// <summary>
        /// Delete passes the whole entity, so which of its values identify the row is decided by
        /// the data layer.
        /// </summary>
        public static Boolean Delete(PurchaseOrderItem purchaseorderitem)
        {
            return DataAccessLayer.PurchaseOrderItems.Delete(purchaseorderitem);
        }

        #endregion
            
    }
}
