/*
 * Builds a PE.TimeSheetActivityProfile by loading an activity and resolving its timesheet, GL
 * account, project, job and employee. FindBy and Find select activities, either by a field value
 * or by a time window, and then call FindByID for each match, so every activity is read a second
 * time. FindByID makes six business-layer calls, so N matches cost 1 + 6N calls.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using TimeSheetActivityFields = NorlaVio.BusinessEntities.Constants.TimeSheetActivityFields;


namespace NorlaVio.Presentation.PL
{
    public class TimeSheetActivityProfile
    {

        public static NorlaVio.Presentation.PE.TimeSheetActivityProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.TimeSheetActivityProfile TimeSheetActivityProfile = new NorlaVio.Presentation.PE.TimeSheetActivityProfile();
            // The activity must exist, because every following line reads fields from it without a
            // null check.
            TimeSheetActivityProfile.TimeSheetActivity = TimeSheetActivitys.FindByID(nID);
            TimeSheetActivityProfile.TimeSheet = TimeSheets.FindByID(TimeSheetActivityProfile.TimeSheetActivity.TimeSheetID);
            // CostCentre is used as the GL account's ID.
            TimeSheetActivityProfile.glAccount = GLAccounts.FindByID(TimeSheetActivityProfile.TimeSheetActivity.CostCentre);
            TimeSheetActivityProfile.project = Projects.FindByID(TimeSheetActivityProfile.TimeSheetActivity.ProjectID);
            TimeSheetActivityProfile.job = Jobs.FindByID(TimeSheetActivityProfile.TimeSheetActivity.JobID);
            TimeSheetActivityProfile.Employee = Employees.FindByID(TimeSheetActivityProfile.TimeSheetActivity.EmployeeID);
            return TimeSheetActivityProfile;
        }

        /// <summary>
        /// fieldName and value are passed to the business layer unchanged, and each match becomes
        /// one profile, in the order returned.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.TimeSheetActivityProfile> FindBy(TimeSheetActivityFields fieldName, object value)
        {
            List<NorlaVio.Presentation.PE.TimeSheetActivityProfile> TimeSheetActivityProfiles = new List<NorlaVio.Presentation.PE.TimeSheetActivityProfile>();
            List<TimeSheetActivity> TimeSheetActivities = TimeSheetActivitys.FindBy(fieldName, value);
            foreach (TimeSheetActivity TimeSheetActivity in TimeSheetActivities)
            {
                NorlaVio.Presentation.PE.TimeSheetActivityProfile TimeSheetActivityProfile = FindByID(TimeSheetActivity.ID);
                TimeSheetActivityProfiles.Add(TimeSheetActivityProfile);
            }
            return TimeSheetActivityProfiles;
        }

        public static List<NorlaVio.Presentation.PE.TimeSheetActivityProfile> Find(DateTime startDate, DateTime endDate)
        {
            List<NorlaVio.Presentation.PE.TimeSheetActivityProfile> TimeSheetActivityProfiles = new List<NorlaVio.Presentation.PE.TimeSheetActivityProfile>();
            // The two conditions compare different fields: TimeStart against startDate and TimeEnd
            // against endDate. For example, with a 09:00–17:00 window, an activity from 08:30 to
            // 10:00 fails the TimeStart condition.
            List<TimeSheetActivity> TimeSheetActivities = TimeSheetActivitys.FindBy(TimeSheetActivityFields.TimeStart, ">=", startDate, TimeSheetActivityFields.TimeEnd, "<=", endDate);
            foreach (TimeSheetActivity TimeSheetActivity in TimeSheetActivities)
            {
                NorlaVio.Presentation.PE.TimeSheetActivityProfile TimeSheetActivityProfile = FindByID(TimeSheetActivity.ID);
                TimeSheetActivityProfiles.Add(TimeSheetActivityProfile);
            }
            return TimeSheetActivityProfiles;
        }
    }
}
