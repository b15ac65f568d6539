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
    /// Business rules wrapper over the data layer for components; every call is passed through to
    /// NorlaVio.DataAccessLayer.Components unchanged.
    /// </summary>
    public class Components
    {
        /// <summary>
        /// Get all Component.
        /// </summary>
        /// <returns>List of Component</returns>
        public static List<NorlaVio.BusinessEntities.Component> Find()
        {
            // The list comes from the data layer with no filtering or ordering added here.
            return (NorlaVio.DataAccessLayer.Components.SelectAll());
        }


        /// <summary>
        /// Find Component with ID
        /// </summary>
        /// <param name="ID">Integer representing the Component to select.</param>
        /// <returns>Component</returns>
        public static NorlaVio.BusinessEntities.Component FindByID(int ID)
        {
            // Whatever the data layer gives for an unknown ID is returned as is; Save relies on
            // null meaning "not stored".
            return NorlaVio.DataAccessLayer.Components.SelectById(ID);
        }


        /// <summary>
        /// Get all Components which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Component</returns>
        public static List<NorlaVio.BusinessEntities.Component> FindBy(NorlaVio.BusinessEntities.Constants.ComponentFields fieldName, object value)
        {
            // Equality match on one column chosen from the ComponentFields enum.
            return NorlaVio.DataAccessLayer.Components.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all Components which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Component</returns>
        public static List<NorlaVio.BusinessEntities.Component> FindBy(NorlaVio.BusinessEntities.Constants.ComponentFields fieldName, string operatorType, object value)
        {
            // operatorType is passed as a raw string; this layer does no validation of it.
            return NorlaVio.DataAccessLayer.Components.SelectBy(fieldName, operatorType, value);

        }


        /// <summary>
        /// Get all Components which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Component</returns>
        public static List<NorlaVio.BusinessEntities.Component> FindBy(NorlaVio.BusinessEntities.Constants.ComponentFields fieldName, object value, NorlaVio.BusinessEntities.Constants.ComponentFields sortField)
        {
            // Equality match ordered by sortField.
            return NorlaVio.DataAccessLayer.Components.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all Components which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Component</returns>
        public static List<NorlaVio.BusinessEntities.Component> FindBy(NorlaVio.BusinessEntities.Constants.ComponentFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.ComponentFields sortField)
        {
            // Caller-chosen operator and ordering, both passed to the data layer unchanged.
            return NorlaVio.DataAccessLayer.Components.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Component or Update an existing one.
        /// </summary>
        /// <param name="component">Reference to component</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Component component)
        {
            // Stays false unless the data layer reports success.
            bool i = false;
            // A non-null lookup by ID means the row exists and is updated; otherwise the component
            // is inserted. Check and write are not atomic.
            if (NorlaVio.DataAccessLayer.Components.SelectById(component.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.Components.Update(component);
            }
            else
            {
                // By ref so the inserted record, for example with its new ID, reaches the caller.
                i = NorlaVio.DataAccessLayer.Components.Insert(ref component);
            }
            return i;
        }


        /// <summary>
        /// Delete the Component.
        /// </summary>
        /// <param name="component">Reference to component</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Component component)
        {
            // Removal is keyed by the data layer from the entity passed in.
            return NorlaVio.DataAccessLayer.Components.Delete(component);
        }

    }
}
