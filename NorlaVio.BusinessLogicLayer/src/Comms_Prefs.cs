/*
 * Communication preference rules for the business layer, where each lookup, filter, delete and
 * save call is handed on to NorlaVio.DataAccessLayer.Comms_Prefs. Save chooses between update and
 * insert by first asking the data layer whether a row with the entity's ID exists. GetField reads
 * the preference record with ID 1 and returns one property, chosen by a Comms_PrefFields value, as
 * an untyped object. No state is kept between calls. Every method is static, so there is no order
 * in which calls must be made.
 */
#region Using Directives

using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business rules wrapper over the data layer for communication preferences; every method
    /// passes straight through to NorlaVio.DataAccessLayer.Comms_Prefs, so filtering, sorting and
    /// null handling come from that layer.
    /// </summary>
    public class Comms_Prefs
    {
        /// <summary>
        /// Get all Comms_Pref.
        /// </summary>
        /// <returns>List of Comms_Pref</returns>
        public static List<NorlaVio.BusinessEntities.Comms_Pref> Find()
        {
            // The data layer's list comes back as it is. No filtering or copying happens here, so
            // callers get whatever SelectAll produces, including its order.
            return (NorlaVio.DataAccessLayer.Comms_Prefs.SelectAll());
        }


        /// <summary>
        /// Find Comms_Pref with ID
        /// </summary>
        /// <param name="ID">Integer representing the Comms_Pref to select.</param>
        /// <returns>Comms_Pref</returns>
        public static NorlaVio.BusinessEntities.Comms_Pref FindByID(int ID)
        {
            // GetField uses this method to load its record, while Save skips it and calls the data
            // layer's SelectById directly.
            return NorlaVio.DataAccessLayer.Comms_Prefs.SelectById(ID);
        }


        /// <summary>
        /// Get all Comms_Prefs which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of Comms_Pref</returns>
        public static List<NorlaVio.BusinessEntities.Comms_Pref> FindBy(NorlaVio.BusinessEntities.Constants.Comms_PrefFields fieldName, object value)
        {
            // The field is an enum value, so only columns named in Comms_PrefFields can be
            // filtered. The value is an untyped object, and SelectBy decides how to convert it.
            return NorlaVio.DataAccessLayer.Comms_Prefs.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all Comms_Prefs which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of Comms_Pref</returns>
        public static List<NorlaVio.BusinessEntities.Comms_Pref> FindBy(NorlaVio.BusinessEntities.Constants.Comms_PrefFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchanged; nothing here limits which operators
            // are accepted.
            return NorlaVio.DataAccessLayer.Comms_Prefs.SelectBy(fieldName, operatorType, value);

        }


        /// <summary>
        /// Get all Comms_Prefs which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Comms_Pref</returns>
        public static List<NorlaVio.BusinessEntities.Comms_Pref> FindBy(NorlaVio.BusinessEntities.Constants.Comms_PrefFields fieldName, object value, NorlaVio.BusinessEntities.Constants.Comms_PrefFields sortField)
        {
            // This is the same equality filter as the two-argument overload, with sortField handed
            // on for ordering.
            return NorlaVio.DataAccessLayer.Comms_Prefs.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all Comms_Prefs which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of Comms_Pref</returns>
        public static List<NorlaVio.BusinessEntities.Comms_Pref> FindBy(NorlaVio.BusinessEntities.Constants.Comms_PrefFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.Comms_PrefFields sortField)
        {
            // All four arguments go to the data layer in the same order, combining a free operator
            // string with a sort field.
            return NorlaVio.DataAccessLayer.Comms_Prefs.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new Comms_Pref or Update an existing one.
        /// </summary>
        /// <param name="comms_pref">Reference to comms_pref</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.Comms_Pref comms_pref)
        {
            // Both branches below overwrite this value, so the result always comes from either
            // Update or Insert.
            bool i = false;
            // This existence check picks the path. If SelectById returns a record for the entity's
            // ID, say 7, the row is updated. If it returns null, the entity is inserted instead.
            // comms_pref must not be null, because its ID is read here.
            if (NorlaVio.DataAccessLayer.Comms_Prefs.SelectById(comms_pref.ID) != null)
            {
                // Update receives the entity by value, so reassigning the parameter inside it
                // could not change the caller's reference; only changes made to the object itself
                // would be seen.
                i = NorlaVio.DataAccessLayer.Comms_Prefs.Update(comms_pref);
            }
            else
            {
                // Insert gets the caller's variable by ref. Any reference it assigns to comms_pref
                // is therefore seen by whoever called Save.
                i = NorlaVio.DataAccessLayer.Comms_Prefs.Insert(ref comms_pref);
            }
            // A false result may come from either path, so callers cannot tell from it whether an
            // insert or an update was tried.
            return i;
        }


        /// <summary>
        /// Delete the Comms_Pref.
        /// </summary>
        /// <param name="comms_pref">Reference to comms_pref</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.Comms_Pref comms_pref)
        {
            // The whole entity is passed rather than just an ID, so the data layer decides which
            // of its properties identify the row to remove.
            return NorlaVio.DataAccessLayer.Comms_Prefs.Delete(comms_pref);
        }



        /// <summary>
        /// Gets a particular field value from the Comms_Prefs model.
        /// </summary>
        /// <param name="fieldName">Comms_Prefs field name</param>
        /// <returns>the field value, or null for an unknown field</returns>
        public static Object GetField(NorlaVio.BusinessEntities.Constants.Comms_PrefFields fieldName)
        {
            // This stays null when fieldName matches none of the cases below, which is how an
            // unlisted field yields null.
            Object o = null;

            // The record with ID 1 is always read, whatever field is asked for, so every value
            // comes from that one row. Each call makes a fresh read through FindByID, so two calls
            // may see different data if the row changes in between.
            NorlaVio.BusinessEntities.Comms_Pref aComms_Pref = Comms_Prefs.FindByID(1);
            // Each case copies one property into o. Value-type properties are boxed, so callers
            // must unbox the result to that property's own type before using it.
            switch (fieldName)
            {
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.ID:
                    o = aComms_Pref.ID;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TradingAs:
                    o = aComms_Pref.TradingAs;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SMTPServer:
                    o = aComms_Pref.SMTPServer;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SenderEmail:
                    o = aComms_Pref.SenderEmail;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.BCCEmail:
                    o = aComms_Pref.BCCEmail;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SQLPort:
                    o = aComms_Pref.SQLPort;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.CashDrawerPort:
                    o = aComms_Pref.CashDrawerPort;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.PoleDisplayPort:
                    o = aComms_Pref.PoleDisplayPort;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.DocketPrinterPort:
                    o = aComms_Pref.DocketPrinterPort;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.OrganisationID:
                    o = aComms_Pref.OrganisationID;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasEmail:
                    o = aComms_Pref.HasEmail;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasSMS:
                    o = aComms_Pref.HasSMS;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SMSUsername:
                    o = aComms_Pref.SMSUsername;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SMSPassword:
                    o = aComms_Pref.SMSPassword;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SMSOriginator:
                    o = aComms_Pref.SMSOriginator;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.SMSURL:
                    o = aComms_Pref.SMSURL;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasSkype:
                    o = aComms_Pref.HasSkype;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasTwitter:
                    o = aComms_Pref.HasTwitter;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterAPIKey:
                    o = aComms_Pref.TwitterAPIKey;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterAccessToken:
                    o = aComms_Pref.TwitterAccessToken;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterAccessTokenSecret:
                    o = aComms_Pref.TwitterAccessTokenSecret;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterConsumerKey:
                    o = aComms_Pref.TwitterConsumerKey;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterConsumerSecret:
                    o = aComms_Pref.TwitterConsumerSecret;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterRequestURI:
                    o = aComms_Pref.TwitterRequestURI;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterUsername:
                    o = aComms_Pref.TwitterUsername;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.TwitterPassword:
                    o = aComms_Pref.TwitterPassword;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasLinkedIn:
                    o = aComms_Pref.HasLinkedIn;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInAPIKey:
                    o = aComms_Pref.LinkedInAPIKey;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInAccessToken:
                    o = aComms_Pref.LinkedInAccessToken;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInAccessTokenSecret:
                    o = aComms_Pref.LinkedInAccessTokenSecret;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInConsumerKey:
                    o = aComms_Pref.LinkedInConsumerKey;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInConsumerSecret:
                    o = aComms_Pref.LinkedInConsumerSecret;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInRequestURI:
                    o = aComms_Pref.LinkedInRequestURI;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInUsername:
                    o = aComms_Pref.LinkedInUsername;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.LinkedInPassword:
                    o = aComms_Pref.LinkedInPassword;
                    break;
                case NorlaVio.BusinessEntities.Constants.Comms_PrefFields.HasFacebook:
                    // Any Comms_PrefFields value not listed in these cases leaves o null, with no
                    // exception thrown.
                    o = aComms_Pref.HasFacebook;
                    break;
            }
           

            // A null result has two possible causes: the field was not matched, or the property
            // itself held null.
            return o;
        }

    }
}
