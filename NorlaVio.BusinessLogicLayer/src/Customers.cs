#region Using Directives

using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business rules for customers: data layer pass-throughs plus customer code creation and an
    /// on-hold check.
    /// </summary>
    public class Customers
    {
        /// <summary>
        /// Get all Customer.
        /// </summary>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> Find()
        {

            // The full customer list; CreateCustCode also calls this just to count the rows.
            return (NorlaVio.DataAccessLayer.Customers.SelectAll());
        }


        /// <summary>
        /// Find Customer with ID
        /// </summary>
        /// <param name="ID">Integer representing the Customer to select.</param>
        /// <returns>Customer</returns>
        public static NorlaVio.BusinessEntities.Customer FindByID(int ID)
        {
            // Returns the data layer's result for the ID; Save and IsAccountOnHold both treat null
            // as "no such customer".
            return NorlaVio.DataAccessLayer.Customers.SelectById(ID);
        }


        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName, object value)
        {
            // Equality match on one CustomerFields column.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through without validation.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName, operatorType, value);

        }

        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName1 = value1 AND fieldName2 = value2 
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CustomerFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions; the data layer decides how they are joined, since no join operand is
            // passed here.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);

        }

        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName1 = value1 AND/OR fieldName2 = value2 
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="joinOperand">joinOperand</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CustomerFields fieldName2, string operatorType2, object value2)
        {
            // joinOperand is a raw string that joins the two conditions; it is not checked here.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);

        }

        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName1 = value1 AND/OR fieldName2 = value2 AND/OR fieldName3 = value3
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="joinOperand1">joinOperand</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <param name="joinOperand2">joinOperand</param>
        /// <param name="fieldName3">fieldName3</param>
        /// <param name="operatorType3">operator</param>
        /// <param name="value3">value3</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.CustomerFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.CustomerFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions joined by joinOperand1 and joinOperand2, which are raw strings; how
            // the conditions group is decided by the data layer.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);

        }


        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CustomerFields sortField)
        {
            // Equality match with the result ordered by sortField.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all Customers which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Customer</returns>
        public static List<NorlaVio.BusinessEntities.Customer> FindBy(NorlaVio.BusinessEntities.Constants.CustomerFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CustomerFields sortField)
        {
            // Caller-chosen operator plus ordering, passed through unchanged.
            return NorlaVio.DataAccessLayer.Customers.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Customer or Update an existing one.
        /// </summary>
        /// <param name="customer">Reference to customer</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Customer customer)
        {
            // Stays false unless Update or Insert returns true.
            bool i = false;
            //if the customer already exits, update the customer.
            //else create a new customer
            if (NorlaVio.DataAccessLayer.Customers.SelectById(customer.ID) != null)
            {
                // The lookup and the write are separate calls, so a concurrent insert of the same
                // ID can slip in between them.
                i = NorlaVio.DataAccessLayer.Customers.Update(customer);
            }
            else
            {
                // By ref so the inserted customer, for example with its new ID, comes back to the
                // caller.
                i = NorlaVio.DataAccessLayer.Customers.Insert(ref customer);
            }

            return i;
        }


        /// <summary>
        /// Delete the Customer.
        /// </summary>
        /// <param name="customer">Reference to customer</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Customer customer)
        {
            // The data layer decides which row the entity maps to.
            return NorlaVio.DataAccessLayer.Customers.Delete(customer);
        }


        /// <summary>
        /// Delete the Customers (Dangerous Method)
        /// </summary>
        /// <returns>True on success or False on failure</returns>
        public static bool DeleteAll()
        {
            // Removes every customer row in a single call, with no filter or confirmation at this
            // layer.
            return NorlaVio.DataAccessLayer.Customers.DeleteAll();
        }


        /// <summary>
        /// Gets a particular field value from the Customer model.
        /// </summary>
        /// <param name="nID">customer ID</param>
        /// <param name="fieldName">customer field name</param>
        /// <returns>the field value, or null for an unknown field</returns>
        public static Object GetField(int nID, NorlaVio.BusinessEntities.Constants.CustomerFields fieldName)
        {
            // Stays null for any CustomerFields member without a case below.
            Object o = null;

            // Reads the customer with ID nID. If that row is missing, the result is null.
            NorlaVio.BusinessEntities.Customer aCustomer = Customers.FindByID(nID);
            if (aCustomer == null)
                return o;
            // Each value is boxed into an object; callers cast back to the property's type, for
            // example bool for AccountOnHold.
            switch (fieldName)
            {
                case NorlaVio.BusinessEntities.Constants.CustomerFields.ID:
                    o = aCustomer.ID;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.CustCode:
                    o = aCustomer.CustCode;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.MainName:
                    o = aCustomer.MainName;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Company:
                    o = aCustomer.Company;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Surname:
                    o = aCustomer.Surname;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.FirstNames:
                    o = aCustomer.FirstNames;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Initial:
                    o = aCustomer.Initial;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Title:
                    o = aCustomer.Title;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Addr1:
                    o = aCustomer.Addr1;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Addr2:
                    o = aCustomer.Addr2;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Suburb:
                    o = aCustomer.Suburb;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.PostCode:
                    o = aCustomer.PostCode;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.State:
                    o = aCustomer.State;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Country:
                    o = aCustomer.Country;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.WorkPhone:
                    o = aCustomer.WorkPhone;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.HomePhone:
                    o = aCustomer.HomePhone;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Mobile:
                    o = aCustomer.Mobile;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Fax:
                    o = aCustomer.Fax;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Email:
                    o = aCustomer.Email;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.International:
                    o = aCustomer.International;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.CustCategory:
                    o = aCustomer.CustCategory;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.CustType:
                    o = aCustomer.CustType;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.MarketType:
                    o = aCustomer.MarketType;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Account:
                    o = aCustomer.Account;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Credit:
                    o = aCustomer.Credit;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.AccountOnHold:
                    o = aCustomer.AccountOnHold;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.GLAccount:
                    o = aCustomer.GLAccount;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Active:
                    o = aCustomer.Active;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Longtitude:
                    o = aCustomer.Longtitude;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Latitude:
                    o = aCustomer.Latitude;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.IPAddress:
                    o = aCustomer.IPAddress;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Notes:
                    o = aCustomer.Notes;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Comments:
                    o = aCustomer.Comments;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Skype:
                    o = aCustomer.Skype;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Twitter:
                    o = aCustomer.Twitter;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Facebook:
                    o = aCustomer.Facebook;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.UpdateUser:
                    o = aCustomer.UpdateUser;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.Updated:
                    o = aCustomer.Updated;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.ClientID:
                    o = aCustomer.ClientID;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.AccountCode:
                    o = aCustomer.AccountCode;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.ClientCode:
                    o = aCustomer.ClientCode;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.PriceCode:
                    o = aCustomer.PriceCode;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.WebURL:
                    o = aCustomer.WebURL;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.DefaultTab:
                    o = aCustomer.DefaultTab;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.PaymentMethod:
                    o = aCustomer.PaymentMethod;
                    break;
                case NorlaVio.BusinessEntities.Constants.CustomerFields.SiteCondition:
                    o = aCustomer.SiteCondition;
                    break;
            }

            // Fields without a case fall through to here and return null.
            return o;
        }


        /// <summary>
        /// Gets a CustCode
        /// </summary>
        /// <param name="mainText">string</param>
        /// <returns>CustCode</returns>
        public static String CreateCustCode(String mainText)
        {

            // Used as the prefix when the cleaned text is shorter than three characters.
            String tmpCustCode = "XX";

            // Throws a NullReferenceException if mainText is null. Upper-casing happens before the
            // removals below.
            mainText = mainText.ToUpper();

            // Spaces are removed here, so the "THE " check below never finds a space-followed
            // match afterwards.
            mainText = Utils.RemoveSpaces(mainText);
            mainText = Utils.RemoveCharacter(mainText, "'");
            mainText = Utils.RemoveCharacter(mainText, "&");
            mainText = Utils.RemoveCharacter(mainText, "-");
            mainText = Utils.RemoveCharacter(mainText, "#");
            mainText = Utils.RemoveCharacter(mainText, "*");
            mainText = Utils.RemoveCharacter(mainText, "(");
            mainText = Utils.RemoveCharacter(mainText, ")");
            // Runs after ToUpper, so a case-sensitive removal of the mixed-case "Pty" and "Ltd"
            // would not match the upper-cased text.
            mainText = Utils.RemoveCharacter(mainText, "Pty");
            mainText = Utils.RemoveCharacter(mainText, "Ltd");

            // IndexOf > 0 skips a match at position 0, so a leading THE would never be removed
            // even if the spaces were still there.
            if (mainText.IndexOf("THE ") > 0)
            {
                mainText = mainText.Replace("THE ", "");
            }


            // Only the first three cleaned characters are used, for example "ACME TOOLS" becomes
            // "ACM".
            if (mainText.Length >= 3)
            {
                tmpCustCode = mainText.Substring(0, 3);
            }
            string s;
            // The whole customer list is loaded just to count it.
            List<NorlaVio.BusinessEntities.Customer> list = Customers.Find();

            // The current customer count is appended to the prefix, for example "ACM" with 42
            // customers gives "ACM42". Codes are not checked for uniqueness, so deletes or
            // concurrent calls can repeat a code.
            s = tmpCustCode + list.Count;
            // Clears the local list after counting; it is not used again.
            list.Clear();

            return s;
        }

        /// <summary>
        /// Returns true when the customer is on hold, and also when no customer has ID nID, so
        /// unknown IDs are blocked as well.
        /// </summary>
        public static bool IsAccountOnHold(int nID)
        {
            BusinessEntities.Customer customer = Customers.FindByID(nID);

            if (customer != null)
            {
                // A stored customer is on hold only when its AccountOnHold flag is set.
                if (customer.AccountOnHold)
                {
                    return true;
                }

                return false;
            }

            // A missing customer is treated the same as one on hold.
            return true;
        }
    }
}
