/*
 * Builds a ProjectCharging view object for one project ID from several sources: the project, its
 * client, its equipment and labour charge rates, the project's charge rate profiles, its timesheet
 * profiles, and the stock items named as materials on those timesheets' activities. The three
 * lists are created before any lookup, so callers get non-null collections even when the project
 * is not found. Charge rates and timesheets are queried by the project ID whether or not the
 * project record itself was found.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using ProjectChargeRateFields = NorlaVio.BusinessEntities.Constants.ProjectChargeRateFields;

namespace NorlaVio.Presentation.PL
{
    public class ProjectChargingProfile
    {
        public static ProjectCharging FindByID(int nID)
        {
            ProjectCharging TSProfile = new ProjectCharging();

            // Created here, before the lookups, so an unknown project still returns empty lists
            // rather than null ones.
            TSProfile.ChargeRateProfiles = new List<NorlaVio.Presentation.PE.ProjectChargeRateProfile>();
            TSProfile.TimeSheetProfiles = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();
            TSProfile.StockItems = new List<StockItem>();

            Project oProject = Projects.FindByID(nID);
            if (oProject != null)
            {
                TSProfile.Project = oProject;
                Customer oClient = Customers.FindByID(oProject.ClientID);
                if (oClient != null)
                {
                    TSProfile.Client = oClient;
                }
                // Both rate lookups use IDs stored on the project and are assigned even when they
                // return null.
                EquipmentChargeRate oEqRate = EquipmentChargeRates.FindByID(oProject.EquipChargeRate);
                TSProfile.EquipRate = oEqRate;
                EmployeeChargeRate oEmployRate = EmployeeChargeRates.FindByID(oProject.LabourChargeRate);
                TSProfile.EmployRate = oEmployRate;
            }
            List<ProjectChargeRate> cRates = ProjectChargeRates.FindBy(ProjectChargeRateFields.ProjectID, nID);
            foreach (ProjectChargeRate cRate in cRates)
            {
                // Each charge rate row is re-read by its ID through
                // ProjectChargeRateProfile.FindByID to get the PE profile form, and the result is
                // added as returned, including null.
                NorlaVio.Presentation.PE.ProjectChargeRateProfile cRateProfile = ProjectChargeRateProfile.FindByID(cRate.ID);
                TSProfile.ChargeRateProfiles.Add(cRateProfile);
            }

            List<NorlaVio.Presentation.PE.TimeSheetProfile> tsps = TimeSheetProfile.Find(nID);
            foreach(NorlaVio.Presentation.PE.TimeSheetProfile tsp in tsps)
            {
                TSProfile.TimeSheetProfiles.Add(tsp);
                foreach (TimeSheetActivity tsa in tsp.TimeSheetActivities)
                {
                    // Each activity can add up to two stock items. There is no de-duplication, so
                    // an item used by three activities appears three times in StockItems.
                    StockItem si = StockItems.FindByID(tsa.Material1Type);
                    if (si != null)
                    {
                        TSProfile.StockItems.Add(si);
                    }
                    StockItem si2 = StockItems.FindByID(tsa.Material2Type);
                    if (si2 != null)
                    {
                        TSProfile.StockItems.Add(si2);
                    }

                }
            }

            return TSProfile;
        }
    }
}
