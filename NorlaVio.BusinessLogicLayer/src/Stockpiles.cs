/*
 * Forwards reads, saves and deletes for Stockpile records to NorlaVio.DataAccessLayer.Stockpiles,
 * passing arguments and results through unchanged. Save looks the record up by ID first and then
 * chooses between updating and inserting.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class Stockpiles
    {
        #region Methods (8)

        // Public Methods (8) 

        public static List<Stockpile> Find()
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectAll();
        }

        public static Stockpile FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectById(ID);
        }

        public static List<Stockpile> FindBy(Constants.StockpileFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectBy(fieldName, value);
        }

        /// <summary>
        /// operatorType is passed through exactly as given, and nothing here validates it.
        /// </summary>
        public static List<Stockpile> FindBy(Constants.StockpileFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectBy(fieldName, operatorType, value);
        }

        public static List<Stockpile> FindBy(Constants.StockpileFields fieldName, object value, Constants.StockpileFields sortField)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectBy(fieldName, value, sortField);
        }

        public static List<Stockpile> FindBy(Constants.StockpileFields fieldName, string operatorType, object value, Constants.StockpileFields sortField)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// stockpile must not be null, because its ID is read first. A stored row with that ID
        /// sends the object to Update. A null lookup sends it to Insert by ref, so the caller's
        /// variable holds whatever Insert leaves in it. Example: saving a new stockpile runs
        /// Insert, and saving again with that ID already stored runs Update.
        /// </summary>
        public static bool Save(ref Stockpile stockpile)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.Stockpiles.SelectById(stockpile.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.Stockpiles.Update(stockpile);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.Stockpiles.Insert(ref stockpile);
            }
            return retVal;
        }

        public static bool Delete(Stockpile stockpile)
        {
            return NorlaVio.DataAccessLayer.Stockpiles.Delete(stockpile);
        }

        #endregion Methods
    }
}
