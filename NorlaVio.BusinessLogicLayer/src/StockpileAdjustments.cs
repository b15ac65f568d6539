/*
 * Handles StockpileAdjustment records through static methods that forward each call to
 * NorlaVio.DataAccessLayer.StockpileAdjustments and return the result unchanged. Six methods read,
 * Save writes and Delete removes. Save does an existence check by ID, so callers do not need to
 * know whether the record is new.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class StockpileAdjustments
    {
        #region Methods (8)

        // Public Methods (8) 

        public static List<StockpileAdjustment> Find()
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectAll();
        }

        public static StockpileAdjustment FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectById(ID);
        }

        public static List<StockpileAdjustment> FindBy(Constants.StockpileAdjustmentFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectBy(fieldName, value);
        }

        /// <summary>
        /// The caller supplies the comparison operator as a string, and it is forwarded without
        /// validation.
        /// </summary>
        public static List<StockpileAdjustment> FindBy(Constants.StockpileAdjustmentFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This overload uses the data layer's default comparison, since no operator is passed, and
        /// orders the rows by sortField.
        /// </summary>
        public static List<StockpileAdjustment> FindBy(Constants.StockpileAdjustmentFields fieldName, object value, Constants.StockpileAdjustmentFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectBy(fieldName, value, sortField);
        }

        public static List<StockpileAdjustment> FindBy(Constants.StockpileAdjustmentFields fieldName, string operatorType, object value, Constants.StockpileAdjustmentFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Reading stockpileadjustment.ID throws if the argument is null. Example: ID 20 with a
        /// stored row makes SelectById return it, and Update runs. A missing row returns null, and
        /// Insert runs instead. Insert receives the ref, so an object it assigns replaces the
        /// caller's.
        /// </summary>
        public static bool Save(ref StockpileAdjustment stockpileadjustment)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.StockpileAdjustments.SelectById(stockpileadjustment.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockpileAdjustments.Update(stockpileadjustment);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockpileAdjustments.Insert(ref stockpileadjustment);
            }
            return retVal;
        }

        /// <summary>
        /// Returns the data layer's bool as is.
        /// </summary>
        public static bool Delete(StockpileAdjustment stockpileadjustment)
        {
            return NorlaVio.DataAccessLayer.StockpileAdjustments.Delete(stockpileadjustment);
        }

        #endregion Methods
    }
}
