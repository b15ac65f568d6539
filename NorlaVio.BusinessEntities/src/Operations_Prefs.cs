/*
 * Holds one set of operational preferences as plain serializable state, with each property reading
 * and writing its own private field and no validation or derived values. The fields fall into
 * three parallel groups, for timesheets, prestarts and incidents. Each group has a last-issued
 * number and date, a prefix, auto-number and auto-email flags, change and notification flags, a
 * recipient list and a form number. These are followed by shift-hour settings, display switches
 * and audit fields. Nothing in the class links the groups, so the code that loads and saves them
 * must keep them consistent.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Operations_Prefs entity
   /// </summary>
   [Serializable()]
   public class Operations_Prefs : BusinessEntity
   {
      #region Member variables
      private int _ID;
      /// <summary>
      /// Organisation is an int, so inside this class the name refers to this number and not to the
      /// Organisation entity in the same namespace.
      /// </summary>
      private int _Organisation;
      private string _TradingAs = string.Empty;
      /// <summary>
      /// The last timesheet number is held as a string, and nothing here increments it or joins it
      /// to TimesheetPrefix.
      /// </summary>
      private string _LastTimesheetNum = string.Empty;
      /// <summary>
      /// Starts at DateTime.MinValue, which is how a preferences object reads when no timesheet
      /// date has been assigned.
      /// </summary>
      private DateTime _LastTimesheetDate = DateTime.MinValue;
      private string _TimesheetPrefix = string.Empty;
      /// <summary>
      /// AutoTimesheetNum and AutoTimesheetEmail are independent flags, and setting one does not
      /// change the other or any number field.
      /// </summary>
      private bool _AutoTimesheetNum;
      private bool _AutoTimesheetEmail;
      private bool _TimesheetEveryChange;
      /// <summary>
      /// The client, customer and supervisor notification flags are separate bools, and none of
      /// them checks that TimesheetNotificationEmails holds any text.
      /// </summary>
      private bool _TimesheetClientNotif;
      private bool _TimesheetCustNotif;
      private bool _TimesheetSuperNotif;
      /// <summary>
      /// Recipient lists are single strings that start empty, and this class does no splitting or
      /// address checks. The same holds for the prestart and incident lists.
      /// </summary>
      private string _TimesheetNotificationEmails = string.Empty;
      private string _CertAlertsAddress = string.Empty;
      /// <summary>
      /// The form selector is an int starting at 0, like PrestartForm and IncidentForm.
      /// </summary>
      private int _TimesheetForm;
      /// <summary>
      /// Hour settings are decimals initialised with the literal 0.0M, which equals zero but
      /// carries one decimal place, so ToString gives 0.0 rather than 0.
      /// </summary>
      private decimal _ShiftHours = 0.0M;
      /// <summary>
      /// No ordering is enforced between ShiftHours, ShiftMaxHours, OrdinaryHours and the overtime
      /// values. For example, a maximum of 8 set below a shift of 10 is stored as given.
      /// </summary>
      private decimal _ShiftMaxHours = 0.0M;
      private decimal _OrdinaryHours = 0.0M;
      private decimal _OverTime1 = 0.0M;
      private decimal _OverTime2 = 0.0M;
      /// <summary>
      /// Unlike the hour figures, OverTimePaid is an int, so it cannot hold a fractional value.
      /// </summary>
      private int _OverTimePaid;
      /// <summary>
      /// The prestart group mirrors the timesheet group field for field, with its own number, date,
      /// prefix, flags, recipient list and form.
      /// </summary>
      private string _LastPrestartNum = string.Empty;
      private DateTime _LastPrestartDate = DateTime.MinValue;
      private string _PrestartPrefix = string.Empty;
      private bool _AutoPrestartNum;
      private bool _AutoPrestartEmail;
      private bool _PrestartEveryChange;
      private bool _PrestartClientNotif;
      private bool _PrestartCustNotif;
      private bool _PrestartSuperNotif;
      private string _PrestartNotificationEmails = string.Empty;
      private int _PrestartForm;
      /// <summary>
      /// The incident group follows the same pattern again, and nothing here reads or writes the
      /// IncidentNum of any Incident entity.
      /// </summary>
      private string _LastIncidentNum = string.Empty;
      private DateTime _LastIncidentDate = DateTime.MinValue;
      private string _IncidentPrefix = string.Empty;
      private bool _AutoIncidentNum;
      private bool _AutoIncidentEmail;
      private bool _IncidentEveryChange;
      private bool _IncidentClientNotif;
      private bool _IncidentCustNotif;
      private bool _IncidentSuperNotif;
      private string _IncidentNotificationEmails = string.Empty;
      private int _IncidentForm;
      /// <summary>
      /// The display switches are independent bools starting false, so a new instance has every one
      /// of them off until set.
      /// </summary>
      private bool _DisplayATM;
      private bool _DisplayCertifications;
      private bool _DisplayInspections;
      private bool _DisplayLicenses;
      private bool _DisplayProjects;
      private bool _DisplaySafety;
      private bool _DisplayServices;
      private bool _DisplaySOPs;
      /// <summary>
      /// Starts false like the display switches; the class only stores the flag and runs no service
      /// check itself.
      /// </summary>
      private bool _EQPCheckServiceRequirements;
      /// <summary>
      /// UpdateUser and Updated are plain audit values that no other property setter touches, so
      /// they change only when assigned directly.
      /// </summary>
      private int _UpdateUser;
      private DateTime _Updated = DateTime.MinValue;
      #endregion

      #region Public properties

      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public int Organisation
      {
         get { return _Organisation; }
         set { _Organisation = value; }
      }
      public string TradingAs
      {
         get { return _TradingAs; }
         set { _TradingAs = value; }
      }
      public string LastTimesheetNum
      {
         get { return _LastTimesheetNum; }
         set { _LastTimesheetNum = value; }
      }
      public DateTime LastTimesheetDate
      {
         get { return _LastTimesheetDate; }
         set { _LastTimesheetDate = value; }
      }
      public string TimesheetPrefix
      {
         get { return _TimesheetPrefix; }
         set { _TimesheetPrefix = value; }
      }
      public bool AutoTimesheetNum
      {
         get { return _AutoTimesheetNum; }
         set { _AutoTimesheetNum = value; }
      }
      public bool AutoTimesheetEmail
      {
         get { return _AutoTimesheetEmail; }
         set { _AutoTimesheetEmail = value; }
      }
      public bool TimesheetEveryChange
      {
         get { return _TimesheetEveryChange; }
         set { _TimesheetEveryChange = value; }
      }
      public bool TimesheetClientNotif
      {
         get { return _TimesheetClientNotif; }
         set { _TimesheetClientNotif = value; }
      }
      public bool TimesheetCustNotif
      {
         get { return _TimesheetCustNotif; }
         set { _TimesheetCustNotif = value; }
      }
      public bool TimesheetSuperNotif
      {
         get { return _TimesheetSuperNotif; }
         set { _TimesheetSuperNotif = value; }
      }
      public string TimesheetNotificationEmails
      {
         get { return _TimesheetNotificationEmails; }
         set { _TimesheetNotificationEmails = value; }
      }

      /// <summary>
      /// CertAlertsAddress sits among the timesheet fields but is a single address string with no
      /// link to the timesheet flags or lists.
      /// </summary>
      public string CertAlertsAddress
      {
         get { return _CertAlertsAddress; }
         set { _CertAlertsAddress = value; }
      }
      public int TimesheetForm
      {
         get { return _TimesheetForm; }
         set { _TimesheetForm = value; }
      }
      public decimal ShiftHours
      {
         get { return _ShiftHours; }
         set { _ShiftHours = value; }
      }
      public decimal ShiftMaxHours
      {
         get { return _ShiftMaxHours; }
         set { _ShiftMaxHours = value; }
      }
      public decimal OrdinaryHours
      {
         get { return _OrdinaryHours; }
         set { _OrdinaryHours = value; }
      }
      public decimal OverTime1
      {
         get { return _OverTime1; }
         set { _OverTime1 = value; }
      }
      public decimal OverTime2
      {
         get { return _OverTime2; }
         set { _OverTime2 = value; }
      }
      public int OverTimePaid
      {
         get { return _OverTimePaid; }
         set { _OverTimePaid = value; }
      }
      public string LastPrestartNum
      {
         get { return _LastPrestartNum; }
         set { _LastPrestartNum = value; }
      }
      public DateTime LastPrestartDate
      {
         get { return _LastPrestartDate; }
         set { _LastPrestartDate = value; }
      }
      public string PrestartPrefix
      {
         get { return _PrestartPrefix; }
         set { _PrestartPrefix = value; }
      }
      public bool AutoPrestartNum
      {
         get { return _AutoPrestartNum; }
         set { _AutoPrestartNum = value; }
      }
      public bool AutoPrestartEmail
      {
         get { return _AutoPrestartEmail; }
         set { _AutoPrestartEmail = value; }
      }
      public bool PrestartEveryChange
      {
         get { return _PrestartEveryChange; }
         set { _PrestartEveryChange = value; }
      }
      public bool PrestartClientNotif
      {
         get { return _PrestartClientNotif; }
         set { _PrestartClientNotif = value; }
      }
      public bool PrestartCustNotif
      {
         get { return _PrestartCustNotif; }
         set { _PrestartCustNotif = value; }
      }
      public bool PrestartSuperNotif
      {
         get { return _PrestartSuperNotif; }
         set { _PrestartSuperNotif = value; }
      }
      public string PrestartNotificationEmails
      {
         get { return _PrestartNotificationEmails; }
         set { _PrestartNotificationEmails = value; }
      }
      public int PrestartForm
      {
         get { return _PrestartForm; }
         set { _PrestartForm = value; }
      }
      public string LastIncidentNum
      {
         get { return _LastIncidentNum; }
         set { _LastIncidentNum = value; }
      }
      public DateTime LastIncidentDate
      {
         get { return _LastIncidentDate; }
         set { _LastIncidentDate = value; }
      }
      public string IncidentPrefix
      {
         get { return _IncidentPrefix; }
         set { _IncidentPrefix = value; }
      }
      public bool AutoIncidentNum
      {
         get { return _AutoIncidentNum; }
         set { _AutoIncidentNum = value; }
      }
      public bool AutoIncidentEmail
      {
         get { return _AutoIncidentEmail; }
         set { _AutoIncidentEmail = value; }
      }
      public bool IncidentEveryChange
      {
         get { return _IncidentEveryChange; }
         set { _IncidentEveryChange = value; }
      }
      public bool IncidentClientNotif
      {
         get { return _IncidentClientNotif; }
         set { _IncidentClientNotif = value; }
      }
      public bool IncidentCustNotif
      {
         get { return _IncidentCustNotif; }
         set { _IncidentCustNotif = value; }
      }
      public bool IncidentSuperNotif
      {
         get { return _IncidentSuperNotif; }
         set { _IncidentSuperNotif = value; }
      }
      public string IncidentNotificationEmails
      {
         get { return _IncidentNotificationEmails; }
         set { _IncidentNotificationEmails = value; }
      }
      public int IncidentForm
      {
         get { return _IncidentForm; }
         set { _IncidentForm = value; }
      }
      public bool DisplayATM
      {
         get { return _DisplayATM; }
         set { _DisplayATM = value; }
      }
      public bool DisplayCertifications
      {
         get { return _DisplayCertifications; }
         set { _DisplayCertifications = value; }
      }
      public bool DisplayInspections
      {
         get { return _DisplayInspections; }
         set { _DisplayInspections = value; }
      }
      public bool DisplayLicenses
      {
         get { return _DisplayLicenses; }
         set { _DisplayLicenses = value; }
      }
      public bool DisplayProjects
      {
         get { return _DisplayProjects; }
         set { _DisplayProjects = value; }
      }
      public bool DisplaySafety
      {
         get { return _DisplaySafety; }
         set { _DisplaySafety = value; }
      }
      public bool DisplayServices
      {
         get { return _DisplayServices; }
         set { _DisplayServices = value; }
      }
      public bool DisplaySOPs
      {
         get { return _DisplaySOPs; }
         set { _DisplaySOPs = value; }
      }

      public bool EQPCheckServiceRequirements
      {
         get { return _EQPCheckServiceRequirements; }
         set { _EQPCheckServiceRequirements = value; }
      }
      public int UpdateUser
      {
         get { return _UpdateUser; }
         set { _UpdateUser = value; }
      }
      public DateTime Updated
      {
         get { return _Updated; }
         set { _Updated = value; }
      }
      #endregion
   }
}
