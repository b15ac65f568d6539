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
    /// Business rules wrapper for crews; each method calls NorlaVio.DataAccessLayer.Crews directly.
    /// </summary>
    public class Crews
    {
        /// <summary>
        /// Get all Crew.
        /// </summary>
        /// <returns>List of Crew</returns>
        public static List<NorlaVio.BusinessEntities.Crew> Find()
        {
            // No filtering or ordering is added to the data layer's list.
            return (NorlaVio.DataAccessLayer.Crews.SelectAll());
        }


        /// <summary>
        /// Find Crew with ID
        /// </summary>
        /// <param name="ID">Integer representing the Crew to select.</param>
        /// <returns>Crew</returns>
        public static NorlaVio.BusinessEntities.Crew FindByID(int ID)
        {
            // Returns the data layer's result for the ID; Save treats null as "not stored".
            return NorlaVio.DataAccessLayer.Crews.SelectById(ID);
        }


        /// <summary>
        /// Get all crews which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Crew</returns>
        public static List<NorlaVio.BusinessEntities.Crew> FindBy(NorlaVio.BusinessEntities.Constants.CrewFields fieldName, object value)
        {
            // Equality match on one CrewFields column.
            return NorlaVio.DataAccessLayer.Crews.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all crews which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Crew</returns>
        public static List<NorlaVio.BusinessEntities.Crew> FindBy(NorlaVio.BusinessEntities.Constants.CrewFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through without validation.
            return NorlaVio.DataAccessLayer.Crews.SelectBy(fieldName, operatorType, value);

        }


        /// <summary>
        /// Get all crews which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Crew</returns>
        public static List<NorlaVio.BusinessEntities.Crew> FindBy(NorlaVio.BusinessEntities.Constants.CrewFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CrewFields sortField)
        {
            // Equality match with the result ordered by sortField.
            return NorlaVio.DataAccessLayer.Crews.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all crews which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Crew</returns>
        public static List<NorlaVio.BusinessEntities.Crew> FindBy(NorlaVio.BusinessEntities.Constants.CrewFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CrewFields sortField)
        {
            // Caller-chosen operator plus ordering, passed through unchanged.
            return NorlaVio.DataAccessLayer.Crews.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Crew or Update an existing one.
        /// </summary>
        /// <param name="crew">Reference to crew</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Crew crew)
        {
            // Stays false unless Update or Insert returns true.
            bool i = false;
            // An existing ID means update, anything else means insert. The lookup and the write
            // are separate calls.
            if (NorlaVio.DataAccessLayer.Crews.SelectById(crew.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.Crews.Update(crew);
            }
            else
            {
                // By ref so the inserted crew, for example with its new ID, comes back to the
                // caller.
                i = NorlaVio.DataAccessLayer.Crews.Insert(ref crew);
            }
            return i;
        }


        /// <summary>
        /// Delete the crew.
        /// </summary>
        /// <param name="crew">Reference to crew</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Crew crew)
        {
            // The data layer decides which row the entity maps to.
            return NorlaVio.DataAccessLayer.Crews.Delete(crew);
        }

    }
}
