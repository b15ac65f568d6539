using System;
using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for PreStart.
    /// </summary>
    public class PreStarts
    {
        #region Find Methods

        /// <summary>
        /// This method returns all PreStarts.
        /// </summary>
        /// <returns>Returns PreStart collection.</returns>
        public static List<PreStart> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.PreStarts.SelectAll();
        }

        /// <summary>
        /// This method returns a PreStart object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching PreStart.</param>
        /// <returns>Returns PreStart object.</returns>
        public static PreStart FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.PreStarts.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify PreStartField to use when searching for PreStarts.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns PreStart collection.</returns>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify PreStartField to use when searching for PreStarts.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns PreStart collection.</returns>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified two search criteria.
        /// </summary>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName1, object value1, Constants.PreStartFields fieldName2, object value2)
        {
            // Unlike the other two-condition overloads, this one takes no operator strings and
            // passes only the fields and values to the data access layer.
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName1, value1, fieldName2, value2);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified two search criteria seperated by specified search operand.
        /// </summary>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.PreStartFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify PreStartField to use when searching for PreStarts.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns PreStart collection.</returns>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName, object value, Constants.PreStartFields sortField)
        {
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of PreStart objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<PreStart> FindBy(Constants.PreStartFields fieldName, string operatorType, object value, Constants.PreStartFields sortField)
        {
            return NorlaVio.DataAccessLayer.PreStarts.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing PreStart or saves a new PreStart if this PreStart doesn't exist in the database.
        /// </summary>
        /// <param name="prestart">PreStart object to save.</param>
        /// <returns>Returns true if PreStart sucessfully saved.</returns>
        public static bool Save(ref PreStart prestart)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so an ID with no
            // row, such as 0, becomes an insert.
            if (NorlaVio.DataAccessLayer.PreStarts.SelectById(prestart.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.PreStarts.Update(prestart);
            }
            else
            {
                result = NorlaVio.DataAccessLayer.PreStarts.Insert(ref prestart);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified PreStart from database.
        /// </summary>
        /// <param name="prestart">PreStart object to delete.</param>
        /// <returns>Returns true if PreStart sucessfully deleted.</returns>
        public static bool Delete(PreStart prestart)
        {
            return NorlaVio.DataAccessLayer.PreStarts.Delete(prestart);
        }

        #endregion

        #region EmailNotification

        /// <summary>
        /// This method prepares the notification of prestart issues.
        /// </summary>
        /// <param name="emailAddresses">Address has to be formatted addresses separated by comma</param>
        /// <param name="prestart">The prestart for the notifiation.</param>
        /// <returns>Returns false if no SMTP server is set, otherwise true.</returns>
        public static bool EmailNotification(string emailAddresses, PreStart prestart)
        {
            // Builds the text of an equipment issue notice; the message is left in notifyMsg and
            // the SmtpClient only has its host set.
            NorlaVio.BusinessEntities.Notification notifyMsg = new BusinessEntities.Notification();
            System.Net.Mail.SmtpClient myClient = new System.Net.Mail.SmtpClient();
            // This returns false only when the configured SMTP server is blank;
            // GlobalVars.gstrSMTPServer must not be null, or Trim throws.
            if (GlobalVars.gstrSMTPServer.Trim() != string.Empty)
            {
                myClient.Host = GlobalVars.gstrSMTPServer;
            }
            else
            { return false; }
            // A blank address list skips building the message but still returns true.
            if (!string.IsNullOrWhiteSpace(emailAddresses))
            {
                NorlaVio.BusinessEntities.Equipment thisEquip = NorlaVio.BusinessLogicLayer.Equipments.FindByID(prestart.EquipmentID);
                // If the machine is not found, no message is built, yet the method still returns
                // true.
                if (thisEquip != null)
                {
                    // The operator is looked up but not checked, so a missing employee makes
                    // thisOper.AKA throw.
                    NorlaVio.BusinessEntities.Employee thisOper = NorlaVio.BusinessLogicLayer.Employees.FindByID(prestart.Operator);
                    string subject = "PreStart Issue for machine: " + thisEquip.PlantID;
                    // The subject line is repeated as the first line of the body, and only the
                    // date part of PreStartDate is printed.
                    notifyMsg.Message = subject + Environment.NewLine +
                                        "A Pre-Start form submitted by " + thisOper.AKA + " on " + prestart.PreStartDate.Date + " indicates this machine may require attention." + Environment.NewLine +
                                        "Hours: " + prestart.EquipHours + Environment.NewLine +
                                        Environment.NewLine + "The details provided in the form are:" + Environment.NewLine +
                                        prestart.Notes;
                    thisEquip = null;
                    thisOper = null;
                    // These lines only clear local references; setting the prestart parameter to
                    // null does not affect the caller's object.
                    prestart = null;
                }
            }
            return true;
        }

        #endregion EmailNotification

    }
}
