/*
 * Operations settings live in one database row and are read and written through the data access
 * layer. Lookups and Delete pass straight through. Save upserts by first checking whether a row
 * with the record's ID exists. The two counter methods share one lock; each loads row 1, adds one
 * to a number stored as text, stamps the time and saves the whole row. GetField also reloads row 1
 * and returns one property. Row 1 must exist before the counters or GetField are called, or they
 * throw on the first property read.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Operations settings; every helper below works on the single settings row with ID 1.
    /// </summary>
    public class Operations_Prefs
    {
        /// <summary>
        /// Returns every settings row from SelectAll, not only row 1.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> Find()
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectAll();
        }

        /// <summary>
        /// The counters and GetField always pass 1. Save treats a null result from SelectById as
        /// meaning there is no such row.
        /// </summary>
        public static NorlaVio.BusinessEntities.Operations_Prefs FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectById(ID);
        }
        
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> FindBy(Constants.Operations_PrefsFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// The operator text is passed unchanged to SelectBy; this layer does no checking of it.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> FindBy(Constants.Operations_PrefsFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// The sort field only orders the results; the data layer decides how the match on
        /// fieldName is made.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> FindBy(Constants.Operations_PrefsFields fieldName, object value, Constants.Operations_PrefsFields sortField)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectBy(fieldName, value, sortField);
        }
        
        public static List<NorlaVio.BusinessEntities.Operations_Prefs> FindBy(Constants.Operations_PrefsFields fieldName, string operatorType, object value, Constants.Operations_PrefsFields sortField)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upsert keyed on ID, as for the other entities; an insert may write the new ID back
        /// through the ref parameter.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.Operations_Prefs operations_pref)
        {
            bool retVal = false;

            // This costs an extra query before each write. Any ID that is not found, including one
            // whose row was deleted after it was loaded, is sent to Insert.
            if (NorlaVio.DataAccessLayer.Operations_Prefs.SelectById(operations_pref.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.Operations_Prefs.Update(operations_pref);
            }
            else
            {
                // Insert takes the caller's variable by ref, so after this call it may point to a
                // different object.
                retVal = NorlaVio.DataAccessLayer.Operations_Prefs.Insert(ref operations_pref);
            }

            return retVal;
        }

        /// <summary>
        /// The whole entity is handed down, and the data layer decides which row it matches.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.Operations_Prefs operations_pref)
        {
            return NorlaVio.DataAccessLayer.Operations_Prefs.Delete(operations_pref);
        }

        /// <summary>
        /// Both counters use this one lock, so a timesheet request and a prestart request wait for
        /// each other. Both counters sit in the same row, and each method saves the whole row it
        /// loaded. Sharing the lock stops one save from being built on a row read before the other
        /// method's save.
        /// </summary>
        private static readonly object numLock = new object();

        /// <summary>
        /// Increments the stored last timesheet number, records the time and saves it. The read and
        /// the save run under a lock, so callers in this process get distinct numbers.
        /// </summary>
        public static string GetNextTimesheetNum()
        {
            lock (numLock)
            {
                // If row 1 is missing this returns null, and the next line throws
                // NullReferenceException before anything is changed.
                NorlaVio.BusinessEntities.Operations_Prefs operprefs = Operations_Prefs.FindByID(1);
                // The stored value must be numeric text; Convert.ToInt32 returns 0 for null, so the
                // first number issued is then 1. Non-numeric text throws FormatException, and
                // int.MaxValue overflows on the add.
                int nextNum = Convert.ToInt32(operprefs.LastTimesheetNum);
                // For example, a stored "41" parses to 41, becomes 42, and is saved and returned
                // as "42". Zero padding is lost: "007" comes back as "8".
                nextNum += 1;
                operprefs.LastTimesheetNum = nextNum.ToString();
                // Uses local time. The date records when the last number was issued, not when a
                // timesheet was made.
                operprefs.LastTimesheetDate = DateTime.Now;
                // A failed save throws, so no number is returned unless it was persisted.
                if (!Operations_Prefs.Save(ref operprefs))
                    throw new InvalidOperationException("The timesheet number could not be saved.");

                // The prefix is not applied; callers add TimesheetPrefix themselves if needed.
                return nextNum.ToString();
            }
        }

        /// <summary>
        /// Same scheme as timesheet numbers, using the prestart counter and date; the same
        /// concurrency and parse rules apply.
        /// </summary>
        public static string GetNextPrestartNum()
        {
            lock (numLock)
            {
                // The same row and lock as the timesheet counter, so the two counters never run at
                // the same time in this process.
                NorlaVio.BusinessEntities.Operations_Prefs operprefs = Operations_Prefs.FindByID(1);
                // For example, a stored "0" or a null value gives 0, so "1" is issued and saved.
                int nextNum = Convert.ToInt32(operprefs.LastPrestartNum);
                nextNum += 1;
                operprefs.LastPrestartNum = nextNum.ToString();
                operprefs.LastPrestartDate = DateTime.Now;
                // Throwing here means the caller never gets a number that was not stored. Because
                // the save failed, the stored counter keeps its old value.
                if (!Operations_Prefs.Save(ref operprefs))
                    throw new InvalidOperationException("The prestart number could not be saved.");

                // Only the bare number is returned. PrestartPrefix is left for the caller to
                // apply.
                return nextNum.ToString();
            }
        }

        /// <summary>
        /// Returns one settings field boxed as object, so callers must cast to the field's type. An
        /// enum value not listed gives null, and a missing row 1 throws NullReferenceException.
        /// </summary>
        public static object GetField(Constants.Operations_PrefsFields fieldName)
        {
            // Stays null when fieldName matches no case below, so callers cannot tell that case
            // apart from a property that is itself null.
            object retval = null;
            // Each call reloads row 1, so reading several fields costs one query per field.
            NorlaVio.BusinessEntities.Operations_Prefs oper_pref = Operations_Prefs.FindByID(1);
            // Each case copies one property of the freshly loaded row. A value-type property comes
            // back boxed, and unboxing it to any other type, even a wider numeric one, throws
            // InvalidCastException.
            switch (fieldName)
            {
                case Constants.Operations_PrefsFields.ID:
                    retval = oper_pref.ID;
                    break;
                case Constants.Operations_PrefsFields.Organisation:
                    retval = oper_pref.Organisation;
                    break;
                case Constants.Operations_PrefsFields.TradingAs:
                    retval = oper_pref.TradingAs;
                    break;
                // Comes back as the stored text, such as "42", not as a number. The next value
                // GetNextTimesheetNum would issue is one more than this.
                case Constants.Operations_PrefsFields.LastTimesheetNum:
                    retval = oper_pref.LastTimesheetNum;
                    break;
                // Holds the time of the last successful GetNextTimesheetNum save, or whatever
                // value was saved in the row by other means.
                case Constants.Operations_PrefsFields.LastTimesheetDate:
                    retval = oper_pref.LastTimesheetDate;
                    break;
                // Returned as stored. Nothing in this class joins it to a timesheet number.
                case Constants.Operations_PrefsFields.TimesheetPrefix:
                    retval = oper_pref.TimesheetPrefix;
                    break;
                case Constants.Operations_PrefsFields.AutoTimesheetNum:
                    retval = oper_pref.AutoTimesheetNum;
                    break;
                case Constants.Operations_PrefsFields.AutoTimesheetEmail:
                    retval = oper_pref.AutoTimesheetEmail;
                    break;
                case Constants.Operations_PrefsFields.TimesheetEveryChange:
                    retval = oper_pref.TimesheetEveryChange;
                    break;
                case Constants.Operations_PrefsFields.TimesheetClientNotif:
                    retval = oper_pref.TimesheetClientNotif;
                    break;
                case Constants.Operations_PrefsFields.TimesheetCustNotif:
                    retval = oper_pref.TimesheetCustNotif;
                    break;
                case Constants.Operations_PrefsFields.TimesheetSuperNotif:
                    retval = oper_pref.TimesheetSuperNotif;
                    break;
                case Constants.Operations_PrefsFields.TimesheetNotificationEmails:
                    retval = oper_pref.TimesheetNotificationEmails;
                    break;
                case Constants.Operations_PrefsFields.CertAlertsAddress:
                    retval = oper_pref.CertAlertsAddress;
                    break;
                case Constants.Operations_PrefsFields.TimesheetForm:
                    retval = oper_pref.TimesheetForm;
                    break;
                // Text counter read by GetNextPrestartNum. Reading it here does not reserve a
                // number, because only the locked method advances it.
                case Constants.Operations_PrefsFields.LastPrestartNum:
                    retval = oper_pref.LastPrestartNum;
                    break;
                case Constants.Operations_PrefsFields.LastPrestartDate:
                    retval = oper_pref.LastPrestartDate;
                    break;
                case Constants.Operations_PrefsFields.PrestartPrefix:
                    retval = oper_pref.PrestartPrefix;
                    break;
                case Constants.Operations_PrefsFields.AutoPrestartNum:
                    retval = oper_pref.AutoPrestartNum;
                    break;
                case Constants.Operations_PrefsFields.AutoPrestartEmail:
                    retval = oper_pref.AutoPrestartEmail;
                    break;
                case Constants.Operations_PrefsFields.PrestartEveryChange:
                    retval = oper_pref.PrestartEveryChange;
                    break;
                case Constants.Operations_PrefsFields.PrestartClientNotif:
                    retval = oper_pref.PrestartClientNotif;
                    break;
                case Constants.Operations_PrefsFields.PrestartCustNotif:
                    retval = oper_pref.PrestartCustNotif;
                    break;
                case Constants.Operations_PrefsFields.PrestartSuperNotif:
                    retval = oper_pref.PrestartSuperNotif;
                    break;
                case Constants.Operations_PrefsFields.PrestartNotificationEmails:
                    retval = oper_pref.PrestartNotificationEmails;
                    break;
                case Constants.Operations_PrefsFields.PrestartForm:
                    retval = oper_pref.PrestartForm;
                    break;
                case Constants.Operations_PrefsFields.ShiftHours:
                    retval = oper_pref.ShiftHours;
                    break;
                case Constants.Operations_PrefsFields.ShiftMaxHours:
                    retval = oper_pref.ShiftMaxHours;
                    break;
                case Constants.Operations_PrefsFields.OrdinaryHours:
                    retval = oper_pref.OrdinaryHours;
                    break;
                case Constants.Operations_PrefsFields.OverTime1:
                    retval = oper_pref.OverTime1;
                    break;
                case Constants.Operations_PrefsFields.OverTime2:
                    retval = oper_pref.OverTime2;
                    break;
                case Constants.Operations_PrefsFields.OverTimePaid:
                    retval = oper_pref.OverTimePaid;
                    break;
                case Constants.Operations_PrefsFields.DisplayATM:
                    retval = oper_pref.DisplayATM;
                    break;
                case Constants.Operations_PrefsFields.DisplayCertifications:
                    retval = oper_pref.DisplayCertifications;
                    break;
                case Constants.Operations_PrefsFields.DisplayInspections:
                    retval = oper_pref.DisplayInspections;
                    break;
                case Constants.Operations_PrefsFields.DisplayLicenses:
                    retval = oper_pref.DisplayLicenses;
                    break;
                case Constants.Operations_PrefsFields.DisplayProjects:
                    retval = oper_pref.DisplayProjects;
                    break;
                case Constants.Operations_PrefsFields.DisplaySafety:
                    retval = oper_pref.DisplaySafety;
                    break;
                case Constants.Operations_PrefsFields.DisplaySOPs:
                    retval = oper_pref.DisplaySOPs;
                    break;
                case Constants.Operations_PrefsFields.DisplayServices:
                    retval = oper_pref.DisplayServices;
                    break;
                case Constants.Operations_PrefsFields.EQPCheckServiceRequirements:
                    retval = oper_pref.EQPCheckServiceRequirements;
                    break;
                // Returned as stored. Nothing in this class sets UpdateUser or Updated, including
                // the counter methods.
                case Constants.Operations_PrefsFields.UpdateUser:
                    retval = oper_pref.UpdateUser;
                    break;
                case Constants.Operations_PrefsFields.Updated:
                    retval = oper_pref.Updated;
                    break;
            }

            // The row is not cached, so a value read here can already be out of date if a counter
            // method saves in between.
            return retval;
        }
    }
}
