/*
 * Builds a PE.ProjectTimes for one project and a date range. It holds the project, its client, its
 * equipment and labour charge rates, profiles of the equipment assigned to the project, and
 * profiles of the timesheets whose form date falls inside the range. nID must name an existing
 * project, because its ClientID and rate IDs are read without a null check. The start bound is
 * applied in the timesheet query and the end bound in memory.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using TimeSheetFields = NorlaVio.BusinessEntities.Constants.TimeSheetFields;
using ProjectEquipmentFields = NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields;

namespace NorlaVio.Presentation.PL
{
    public class ProjectTimes
    {
        public static NorlaVio.Presentation.PE.ProjectTimes FindByID(int nID, DateTime dteStart, DateTime dteEnd)
        {
            NorlaVio.Presentation.PE.ProjectTimes PTProfile = new NorlaVio.Presentation.PE.ProjectTimes();
            List<NorlaVio.Presentation.PE.TimeSheetProfile> oTimeSheetProfiles = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();
            List<NorlaVio.Presentation.PE.EquipmentProfile> oEquipmentProfiles = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

            Project oProject = Projects.FindByID(nID);
            PTProfile.Project = oProject;

            // Client and rate results are assigned as returned, so they may be null when the
            // stored IDs match nothing.
            Customer oClient = Customers.FindByID(oProject.ClientID);
            PTProfile.Client = oClient;

            EquipmentChargeRate oEqRate = EquipmentChargeRates.FindByID(oProject.EquipChargeRate);
            PTProfile.equipRate = oEqRate;

            EmployeeChargeRate oEmployRate = EmployeeChargeRates.FindByID(oProject.LabourChargeRate);
            PTProfile.employRate = oEmployRate;

            //// Get the project equipment, if no equipment, then remove all equipment from profile.
            List<ProjectEquipment> oProjectEquipments = ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, nID);
            // An assigned piece of equipment whose profile lookup returns null is skipped, so
            // equipmentProfiles can be shorter than the project's equipment list.
            foreach (ProjectEquipment oProjectEquipment in oProjectEquipments)
            {
                NorlaVio.Presentation.PE.EquipmentProfile oEquipmentProfile = EquipmentProfile.FindByID(oProjectEquipment.EquipID);
                if (oEquipmentProfile != null)
                    oEquipmentProfiles.Add(oEquipmentProfile);
            }
            PTProfile.equipmentProfiles = oEquipmentProfiles;

            NorlaVio.Presentation.PE.TimeSheetProfile oTsProfile;
            // The query filters on ProjectID = nID AND FormDate >= dteStart only. For example,
            // with a 1 March to 31 March range, a timesheet dated 5 April is returned here but
            // dropped at the check below.
            List<TimeSheet> oTimeSheets = TimeSheets.FindBy(TimeSheetFields.ProjectID,"=",nID,"AND",TimeSheetFields.FormDate,">=", dteStart);
            foreach (TimeSheet oTs in oTimeSheets)
            {
                oTsProfile = TimeSheetProfile.FindByID(oTs.ID);
                if (oTsProfile != null)
                {
                    // This is the inclusive upper bound. Together with the query's >= it keeps
                    // FormDate in [dteStart, dteEnd]. Timesheets whose profile lookup returned
                    // null are skipped before this check.
                    if (oTs.FormDate <= dteEnd)
                    {
                        oTimeSheetProfiles.Add(oTsProfile); 
                    }
                }
            }
            PTProfile.TimeProfiles = oTimeSheetProfiles;

            return PTProfile;
        }
    }
}
