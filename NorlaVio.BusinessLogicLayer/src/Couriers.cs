#region Using Directives

using System.Collections.Generic;
using System.Web;
using System.Web.Security;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business rules wrapper for couriers; each method calls NorlaVio.DataAccessLayer.Couriers
    /// directly.
    /// </summary>
    public class Couriers
    {
        /// <summary>
        /// Get all Courier.
        /// </summary>
        /// <returns>List of Courier</returns>
        public static List<NorlaVio.BusinessEntities.Courier> Find()
        {
            // No filtering or ordering is added to the data layer's list.
            return (NorlaVio.DataAccessLayer.Couriers.SelectAll());
        }


        /// <summary>
        /// Find Courier with ID
        /// </summary>
        /// <param name="ID">Integer representing the Courier to select.</param>
        /// <returns>Courier</returns>
        public static NorlaVio.BusinessEntities.Courier FindByID(int ID)
        {
            // Returns the data layer's result for the ID; Save treats null as "not stored".
            return NorlaVio.DataAccessLayer.Couriers.SelectById(ID);
        }


        /// <summary>
        /// Get all Couriers which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Courier</returns>
        public static List<NorlaVio.BusinessEntities.Courier> FindBy(NorlaVio.BusinessEntities.Constants.CourierFields fieldName, object value)
        {
            // Equality match on one CourierFields column.
            return NorlaVio.DataAccessLayer.Couriers.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all Couriers which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Courier</returns>
        public static List<NorlaVio.BusinessEntities.Courier> FindBy(NorlaVio.BusinessEntities.Constants.CourierFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through without validation.
            return NorlaVio.DataAccessLayer.Couriers.SelectBy(fieldName, operatorType, value);

        }


        /// <summary>
        /// Get all Couriers which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Courier</returns>
        public static List<NorlaVio.BusinessEntities.Courier> FindBy(NorlaVio.BusinessEntities.Constants.CourierFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CourierFields sortField)
        {
            // Equality match with the result ordered by sortField.
            return NorlaVio.DataAccessLayer.Couriers.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all Couriers which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Courier</returns>
        public static List<NorlaVio.BusinessEntities.Courier> FindBy(NorlaVio.BusinessEntities.Constants.CourierFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CourierFields sortField)
        {
            // Caller-chosen operator plus ordering, passed through unchanged.
            return NorlaVio.DataAccessLayer.Couriers.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Courier or Update an existing one.
        /// </summary>
        /// <param name="courier">Reference to courier</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Courier courier)
        {
            // Stays false unless Update or Insert returns true.
            bool i = false;
            // An existing ID means update, anything else means insert. The lookup and the write
            // are not atomic.
            if (NorlaVio.DataAccessLayer.Couriers.SelectById(courier.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.Couriers.Update(courier);
            }
            else
            {
                // By ref so the inserted courier, for example with its new ID, comes back to the
                // caller.
                i = NorlaVio.DataAccessLayer.Couriers.Insert(ref courier);
            }
            return i;
        }


        /// <summary>
        /// Delete the Courier.
        /// </summary>
        /// <param name="courier">Reference to courier</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Courier courier)
        {
            // The data layer decides which row the entity maps to.
            return NorlaVio.DataAccessLayer.Couriers.Delete(courier);
        }

    }
}
