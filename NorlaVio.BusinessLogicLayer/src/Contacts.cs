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
    /// Business rules wrapper for contacts; each method calls NorlaVio.DataAccessLayer.Contacts
    /// directly.
    /// </summary>
    public class Contacts
    {
        /// <summary>
        /// Get all Contact.
        /// </summary>
        /// <returns>List of Contact</returns>
        public static List<NorlaVio.BusinessEntities.Contact> Find()
        {
            // No filtering or ordering is added to the data layer's list.
            return (NorlaVio.DataAccessLayer.Contacts.SelectAll());
        }


        /// <summary>
        /// Find Contact with ID
        /// </summary>
        /// <param name="ID">Integer representing the Contact to select.</param>
        /// <returns>Contact</returns>
        public static NorlaVio.BusinessEntities.Contact FindByID(int ID)
        {
            // Returns the data layer's result for the ID; Save treats null as "not stored".
            return NorlaVio.DataAccessLayer.Contacts.SelectById(ID);
        }


        /// <summary>
        /// Get all Contacts which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Contact</returns>
        public static List<NorlaVio.BusinessEntities.Contact> FindBy(NorlaVio.BusinessEntities.Constants.ContactFields fieldName, object value)
        {
            // Equality match on one ContactFields column.
            return NorlaVio.DataAccessLayer.Contacts.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all Contacts which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Contact</returns>
        public static List<NorlaVio.BusinessEntities.Contact> FindBy(NorlaVio.BusinessEntities.Constants.ContactFields fieldName, string operatorType, object value)
        {
            // The operator string is not checked here before the data layer uses it.
            return NorlaVio.DataAccessLayer.Contacts.SelectBy(fieldName, operatorType, value);

        }


        /// <summary>
        /// Get all Contacts which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Contact</returns>
        public static List<NorlaVio.BusinessEntities.Contact> FindBy(NorlaVio.BusinessEntities.Constants.ContactFields fieldName, object value, NorlaVio.BusinessEntities.Constants.ContactFields sortField)
        {
            // Equality match with the result ordered by sortField.
            return NorlaVio.DataAccessLayer.Contacts.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all Contacts which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Contact</returns>
        public static List<NorlaVio.BusinessEntities.Contact> FindBy(NorlaVio.BusinessEntities.Constants.ContactFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.ContactFields sortField)
        {
            // Caller-chosen operator plus ordering, passed through unchanged.
            return NorlaVio.DataAccessLayer.Contacts.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Contact or Update an existing one.
        /// </summary>
        /// <param name="contact">Reference to contact</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Contact contact)
        {
            // Stays false unless Update or Insert returns true.
            bool i = false;
            // An existing ID means update, anything else means insert. The lookup and the write
            // are separate calls.
            if (NorlaVio.DataAccessLayer.Contacts.SelectById(contact.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.Contacts.Update(contact);
            }
            else
            {
                // By ref so the inserted contact, for example with its new ID, comes back to the
                // caller.
                i = NorlaVio.DataAccessLayer.Contacts.Insert(ref contact);
            }
            return i;
        }


        /// <summary>
        /// Delete the Contact.
        /// </summary>
        /// <param name="contact">Reference to contact</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Contact contact)
        {
            // Passes the entity to the data layer, which decides which row is removed.
            return NorlaVio.DataAccessLayer.Contacts.Delete(contact);
        }

    }
}
