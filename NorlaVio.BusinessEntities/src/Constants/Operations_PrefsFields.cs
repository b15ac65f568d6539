/*
 * Names the fields of the operations preference record by position, from ID at 0 to Updated at 53.
 * Timesheet, prestart and incident settings each take a block with the same numbering, email and
 * notification pattern, followed by display switches.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	/// <summary>
	/// Preference record with implicit values from 0 in declared order.
	/// </summary>
	public enum Operations_PrefsFields
	{
		/// <summary>
		/// Reordering a block shifts every later value, so new preferences go after Updated.
		/// </summary>
		ID,
        Organisation,
        TradingAs,
        /// <summary>
        /// Timesheet settings run from 3 to 20, taking in the shift and overtime hours.
        /// </summary>
        LastTimesheetNum,
        LastTimesheetDate,
        TimesheetPrefix,
        AutoTimesheetNum,
        AutoTimesheetEmail,
        TimesheetEveryChange,
        TimesheetClientNotif,
        TimesheetCustNotif,
        TimesheetSuperNotif,
        TimesheetNotificationEmails,
        CertAlertsAddress,
        TimesheetForm,
        ShiftHours,
        ShiftMaxHours,
        OrdinaryHours,
        OverTime1,
        OverTime2,
        OverTimePaid,
        /// <summary>
        /// Prestart settings run from 21 to 31 and repeat the timesheet number, prefix, email and
        /// notification members.
        /// </summary>
        LastPrestartNum,
        LastPrestartDate,
        PrestartPrefix,
        AutoPrestartNum,
        AutoPrestartEmail,
        PrestartEveryChange,
        PrestartClientNotif,
        PrestartCustNotif,
        PrestartSuperNotif,
        PrestartNotificationEmails,
        PrestartForm,
        /// <summary>
        /// Incident settings run from 32 to 42, in the same order as the prestart block.
        /// </summary>
        LastIncidentNum,
        LastIncidentDate,
        IncidentPrefix,
        AutoIncidentNum,
        AutoIncidentEmail,
        IncidentEveryChange,
        IncidentClientNotif,
        IncidentCustNotif,
        IncidentSuperNotif,
        IncidentNotificationEmails,
        IncidentForm,
        /// <summary>
        /// Display switches take 43 to 50, then EQPCheckServiceRequirements is 51.
        /// </summary>
        DisplayATM,
        DisplayCertifications,
        DisplayInspections,
        DisplayLicenses,
        DisplayProjects,
        DisplaySafety,
        DisplayServices,
        DisplaySOPs,
        EQPCheckServiceRequirements,
        UpdateUser,
        Updated
	}
}
