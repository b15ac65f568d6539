using System.Collections.Generic;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of Web_Sy
    /// </summary>
    public class Web_Sys
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<Web_Sy> Find()
        {
            // Returns all rows with no filter.
            return NorlaVio.DataAccessLayer.Web_Sys.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static Web_Sy FindByID(int ID)
        {
            // Returns whatever the data layer gives for an unknown ID; Save treats null as "not
            // stored yet".
            return NorlaVio.DataAccessLayer.Web_Sys.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<Web_Sy> FindBy(Constants.Web_SyFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Web_Sys.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<Web_Sy> FindBy(Constants.Web_SyFields fieldName, string operatorType, object value)
        {
            // operatorType is handed to the data layer unchanged.
            return NorlaVio.DataAccessLayer.Web_Sys.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<Web_Sy> FindBy(Constants.Web_SyFields fieldName, object value, Constants.Web_SyFields sortField)
        {
            return NorlaVio.DataAccessLayer.Web_Sys.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<Web_Sy> FindBy(Constants.Web_SyFields fieldName, string operatorType, object value, Constants.Web_SyFields sortField)
        {
            return NorlaVio.DataAccessLayer.Web_Sys.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref Web_Sy web_sy)
        {
            bool result = false;
            // An existing ID means update, otherwise insert. This is one read plus one write per
            // save, and not atomic between callers.
            if (NorlaVio.DataAccessLayer.Web_Sys.SelectById(web_sy.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.Web_Sys.Update(web_sy);
            }
            else
            {
                // By ref, so changes Insert makes to the object reach Save's caller.
                result = NorlaVio.DataAccessLayer.Web_Sys.Insert(ref web_sy);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(Web_Sy web_sy)
        {
            // The data layer's delete result is returned unchanged.
            return NorlaVio.DataAccessLayer.Web_Sys.Delete(web_sy);
        }
    }
}
