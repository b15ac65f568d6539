/*
 * Provides static access to transaction-type records, with each method forwarding straight to
 * DataAccessLayer.TransactionTypes. The search overloads differ only in whether they take an
 * operator string and a sort field, and each returns the data layer's list as is. Save first reads
 * by ID and then updates the existing row or inserts a new one, so within one Save those two
 * data-layer calls always happen in that order.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using BrideRa.BusinessTier.BusinessLogicLayer;
namespace NorlaVio.BusinessLogicLayer
{
    public class TransactionTypes
    {
        // ---------------------------------------------
        // Get a list of all TransactionType objects
        // ---------------------------------------------
        public static List<TransactionType> Find()
        {
            return DataAccessLayer.TransactionTypes.SelectAll();
        }


        // ---------------------------------------------
        // Select a specific TransactionType by ID
        // ---------------------------------------------

        public static TransactionType FindByID(Int32 ID)
        {
            return DataAccessLayer.TransactionTypes.SelectById(ID);
        }


        // ---------------------------------------------
        // Get a list of TransactionTypes by a field name and value
        // ---------------------------------------------

        public static List<TransactionType> FindBy(Constants.TransactionTypeFields fieldName, Object value)
        {
            return DataAccessLayer.TransactionTypes.SelectBy(fieldName, value);
        }

        public static List<TransactionType> FindBy(Constants.TransactionTypeFields fieldName, String operatorType,
                                                   Object value)
        {
            return DataAccessLayer.TransactionTypes.SelectBy(fieldName, operatorType, value);
        }

        // ---------------------------------------------
        // Get a list of TransactionTypes by a field name and value
        // and sorted by another field
        // ---------------------------------------------

        public static List<TransactionType> FindBy(Constants.TransactionTypeFields fieldName, Object value,
                                                   Constants.TransactionTypeFields sortField)
        {
            return DataAccessLayer.TransactionTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Combines an explicit operator with a sort field; both are forwarded without
        /// interpretation.
        /// </summary>
        public static List<TransactionType> FindBy(Constants.TransactionTypeFields fieldName, string operatorType,
                                                   Object value, Constants.TransactionTypeFields sortField)
        {
            return DataAccessLayer.TransactionTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        // ---------------------------------------------
        // Insert or Update a TransactionType
        // ---------------------------------------------

        public static bool Save(ref TransactionType transactiontype)
        {
            // Determine if we will be updating or inserting
            bool retVal = false;
            // The existence check uses only the ID. Differences in any other field from the stored
            // row do not change which path is taken.
            TransactionType existingTransactionType = DataAccessLayer.TransactionTypes.SelectById(transactiontype.ID);

            if (existingTransactionType != null)
            {
                retVal = DataAccessLayer.TransactionTypes.Update(transactiontype);
            }
            else
            {
                // Insert gets the entity by ref, and Save's own ref parameter carries any
                // reassigned reference back to the caller.
                retVal = DataAccessLayer.TransactionTypes.Insert(ref transactiontype);
            }

            // Holds the result of whichever branch ran; the initial false is always overwritten
            // before this point.
            return retVal;
        }


        // ---------------------------------------------
        // Delete a TransactionType
        // ---------------------------------------------

        public static bool Delete(TransactionType transactiontype)
        {
            // Returns the data layer's bool without checking here whether the record exists.
            return DataAccessLayer.TransactionTypes.Delete(transactiontype);
        }
    }
}
