/*
 * Wraps allowance records in static methods over DataAccessLayer.Allowances. Find methods forward
 * filters, string operators and sort fields unchanged. Save first checks whether the entity's ID
 * is stored, then updates or inserts. Delete forwards directly, and no state is kept between
 * calls.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the Allowances object.
    /// </summary>
    public class Allowances
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.Allowance> Find()
        {
            return DataAccessLayer.Allowances.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Allowance FindByID(int ID)
        {
            // Save treats a null from this lookup as a record that has not been stored yet.
            return DataAccessLayer.Allowances.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Allowance> FindBy(
            AllowanceFields fieldName, object value)
        {
            return DataAccessLayer.Allowances.SelectBy(fieldName, 
                value);
        }

        public static List<NorlaVio.BusinessEntities.Allowance> FindBy(AllowanceFields fieldName, 
            string operatorType, object value)
        {
            // operatorType is a free-form string that the data layer interprets.
            return DataAccessLayer.Allowances.SelectBy(fieldName, 
                operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.Allowance> FindBy(AllowanceFields fieldName, 
            object value, AllowanceFields sortField)
        {
            // The filter takes no explicit operator, and sortField only orders the results.
            return DataAccessLayer.Allowances.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Allowance> FindBy(AllowanceFields fieldName, 
            string operatorType, object value, AllowanceFields sortField)
        {
            return DataAccessLayer.Allowances.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods

        public static bool Save(ref NorlaVio.BusinessEntities.Allowance allowance)
        {
            bool updated = false;

            // An existing row leads to Update; a null result leads to Insert. The lookup and the
            // write are separate calls.
            if (NorlaVio.DataAccessLayer.Allowances.SelectById(allowance.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.Allowances.Update(allowance);
            }
            else
            {
                // The ref argument lets Insert replace the caller's reference, which Save hands
                // back through its own ref parameter.
                updated = NorlaVio.DataAccessLayer.Allowances.Insert(ref allowance);
            }

            // The bool reports whichever write ran.
            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.Allowance allowance)
        {
            return NorlaVio.DataAccessLayer.Allowances.Delete(allowance);
        }
        #endregion
    }
}
