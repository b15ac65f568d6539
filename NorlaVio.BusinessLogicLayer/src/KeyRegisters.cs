/*
 * Passes key register lookups, saves and deletes to NorlaVio.DataAccessLayer.KeyRegisters, and
 * adds only the save rule. Save reads the record with the same ID, updates it when found, and
 * otherwise inserts it. Each method makes its own data-layer calls, and nothing is held between
 * them.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class KeyRegisters
    {
        #region Select methods

        public static List<NorlaVio.BusinessEntities.KeyRegister> Find()
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectAll();
        }
        
		public static KeyRegister FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectById(ID);
        }

        /// <summary>
        /// The FindBy overloads differ only in adding an operatorType comparison, a sortField, or
        /// both, and all of them go to SelectBy unchanged.
        /// </summary>
        public static List<KeyRegister> FindBy(KeyRegisterFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectBy(fieldName, value);
        }
        public static List<KeyRegister> FindBy(KeyRegisterFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectBy(fieldName, operatorType, value);
        }
        public static List<KeyRegister> FindBy(KeyRegisterFields fieldName, object value, KeyRegisterFields sortField)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectBy(fieldName, value, sortField);
        }
        public static List<KeyRegister> FindBy(KeyRegisterFields fieldName, string operatorType, object value, KeyRegisterFields sortField)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// Makes two data-layer calls. A null result from SelectById sends the record to Insert,
        /// passed by ref so that a changed object reaches the caller. The bool from Update or
        /// Insert is returned as is.
        /// </summary>
        public static bool Save(ref KeyRegister keyregister)
        {
            bool result = false;

            // Select the keyregister from the database
            KeyRegister select = NorlaVio.DataAccessLayer.KeyRegisters.SelectById(keyregister.ID);
            if (select != null)
            {
                // If the keyregister already exist then update it
                result = NorlaVio.DataAccessLayer.KeyRegisters.Update(keyregister);
            }

            else
            {
                // Otherwise add a new keyregister
                result = NorlaVio.DataAccessLayer.KeyRegisters.Insert(ref keyregister);
            }

            return result;
        }
        #endregion


        #region Delete methods

        /// <summary>
        /// Hands the whole record to the data layer's Delete and returns its bool unchanged.
        /// </summary>
        public static bool Delete(KeyRegister keyregister)
        {
            return NorlaVio.DataAccessLayer.KeyRegisters.Delete(keyregister);
        }
        #endregion
    }
}
