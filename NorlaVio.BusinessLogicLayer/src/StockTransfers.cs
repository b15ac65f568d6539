/*
 * Forwards queries, saves and deletes for StockTransfer records to
 * NorlaVio.DataAccessLayer.StockTransfers and returns its results unchanged. It also exposes a
 * FindLike search backed by SelectLike. Save checks whether a record with the object's ID exists
 * before it picks Update or Insert.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class StockTransfers
    {
        #region Methods (9)

        // Public Methods (9) 

        public static List<StockTransfer> Find()
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectAll();
        }

        public static StockTransfer FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectById(ID);
        }

        public static List<StockTransfer> FindBy(Constants.StockTransferFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectBy(fieldName, value);
        }

        public static List<StockTransfer> FindBy(Constants.StockTransferFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Filters on one field and orders the rows by sortField. Both are passed straight through.
        /// </summary>
        public static List<StockTransfer> FindBy(Constants.StockTransferFields fieldName, object value, Constants.StockTransferFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectBy(fieldName, value, sortField);
        }

        public static List<StockTransfer> FindBy(Constants.StockTransferFields fieldName, string operatorType, object value, Constants.StockTransferFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Goes to SelectLike rather than SelectBy, so the matching rule is whatever that data
        /// method applies to value. This layer adds no wildcards or other changes.
        /// </summary>
        public static List<StockTransfer> FindLike(Constants.StockTransferFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.SelectLike(fieldName, value);
        }

        /// <summary>
        /// StockChange must not be null, because its ID is read before either data call. When a row
        /// with that ID is found, the object is passed to Update by value. Otherwise it goes to
        /// Insert by ref, and the caller's variable then holds whatever Insert leaves in it.
        /// </summary>
        public static bool Save(ref StockTransfer StockChange)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.StockTransfers.SelectById(StockChange.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockTransfers.Update(StockChange);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockTransfers.Insert(ref StockChange);
            }
            return retVal;
        }

        /// <summary>
        /// Hands the whole object to the data layer and returns the bool it reports.
        /// </summary>
        public static bool Delete(StockTransfer StockChange)
        {
            return NorlaVio.DataAccessLayer.StockTransfers.Delete(StockChange);
        }

        #endregion Methods
    }
}
