/*
 * Forwards lookups, saves and deletes for StockItemType records to
 * NorlaVio.DataAccessLayer.StockItemTypes without changing arguments or results. Save first checks
 * whether the record exists, which lets callers use one call for both new and existing records.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class StockItemTypes
    {
        #region Methods (8)

        // Public Methods (8) 

        public static List<StockItemType> Find()
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectAll();
        }

        public static StockItemType FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectById(ID);
        }

        public static List<StockItemType> FindBy(Constants.StockItemTypeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectBy(fieldName, value);
        }

        /// <summary>
        /// The operator string is not checked here and reaches the data layer exactly as the caller
        /// wrote it.
        /// </summary>
        public static List<StockItemType> FindBy(Constants.StockItemTypeFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectBy(fieldName, operatorType, value);
        }

        public static List<StockItemType> FindBy(Constants.StockItemTypeFields fieldName, object value, Constants.StockItemTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Combines a single condition with an explicit operator and a sort field, and forwards all
        /// four arguments in order.
        /// </summary>
        public static List<StockItemType> FindBy(Constants.StockItemTypeFields fieldName, string operatorType, object value, Constants.StockItemTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// The stockitemtype argument must not be null, because its ID is read first. Example: ID 3
        /// with a stored row goes to Update. An ID with no stored row gets null back from
        /// SelectById and goes to Insert, where the ref lets any object Insert assigns reach the
        /// caller.
        /// </summary>
        public static bool Save(ref StockItemType stockitemtype)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.StockItemTypes.SelectById(stockitemtype.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockItemTypes.Update(stockitemtype);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockItemTypes.Insert(ref stockitemtype);
            }
            return retVal;
        }

        public static bool Delete(StockItemType stockitemtype)
        {
            return NorlaVio.DataAccessLayer.StockItemTypes.Delete(stockitemtype);
        }

        #endregion Methods
    }
}
