/*
 * Builds a presentation-layer profile of a project. It looks up the project first, then its client
 * and either its status or its two charge rates, and gathers timesheet, employee and equipment
 * profiles by calling the other profile builders' FindByID for each linked row. FindByID works
 * from a project ID, FindBy narrows the timesheets with three conditions, and Find runs FindByID
 * over every project. No state is shared between calls, and each call fills a fresh profile
 * object.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using TimeSheetFields = NorlaVio.BusinessEntities.Constants.TimeSheetFields;
using ProjectEmployeeFields = NorlaVio.BusinessEntities.Constants.ProjectEmployeeFields;
using ProjectEquipmentFields = NorlaVio.BusinessEntities.Constants.ProjectEquipmentFields;

namespace NorlaVio.Presentation.PL
{
    /// <summary>
    /// Builds ProjectProfile views: the project with its client, status, timesheets, staff and
    /// equipment.
    /// </summary>
    public class ProjectProfile
    {
        /// <summary>
        /// When the project is not found, the returned profile keeps only what its constructor
        /// sets.
        /// </summary>
        public static NorlaVio.Presentation.PE.ProjectProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.ProjectProfile TSProfile = new NorlaVio.Presentation.PE.ProjectProfile();
            Project oTimeSheet = Projects.FindByID(nID);
            // Every lookup below reads fields of the project, so this check guards all of them; a
            // missing project skips the whole block.
            if (oTimeSheet != null)
            {
                TSProfile.Project = oTimeSheet;

                // The client is assigned without a null check, so an unknown ClientID leaves
                // Client null rather than failing.
                Customer oClient = Customers.FindByID(oTimeSheet.ClientID);
                TSProfile.Client = oClient;

                // The project's Status value is used as the ID for the status lookup; FindBy
                // leaves status unset and fills the charge rates instead.
                NorlaVio.BusinessEntities.ProjectStatus oStatus = NorlaVio.BusinessLogicLayer.ProjectStatus.FindByID(oTimeSheet.Status);
                TSProfile.status = oStatus;

                List<NorlaVio.Presentation.PE.TimeSheetProfile> oTimeSheetProfiles = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();

                // Each matching timesheet is rebuilt through TimeSheetProfile.FindByID, which
                // costs one more lookup per timesheet on top of this query.
                List<TimeSheet> oTimeSheets = TimeSheets.FindBy(TimeSheetFields.ProjectID, oTimeSheet.ID);
                foreach (TimeSheet oTs in oTimeSheets)
                {
                    NorlaVio.Presentation.PE.TimeSheetProfile tsProfile = TimeSheetProfile.FindByID(oTs.ID);
                    oTimeSheetProfiles.Add(tsProfile);
                }
                TSProfile.timesheets = oTimeSheetProfiles;

                List<NorlaVio.Presentation.PE.EmployeeProfile> oEmployeeProfiles = new List<NorlaVio.Presentation.PE.EmployeeProfile>();

                // Staff come from project-employee link rows, and each row's EmpID is resolved to
                // a full employee profile.
                List<ProjectEmployee> oProjectEmployees = ProjectEmployees.FindBy(ProjectEmployeeFields.ProjectID, oTimeSheet.ID);
                foreach (ProjectEmployee oProjectEmployee in oProjectEmployees)
                {
                    // The next line reads Employee from this result directly, so this code needs
                    // EmployeeProfile.FindByID to return an object even for an unknown EmpID.
                    NorlaVio.Presentation.PE.EmployeeProfile oEmployeeProfile = EmployeeProfile.FindByID(oProjectEmployee.EmpID);
                    // Employees whose profile has no Employee record are left out of the list.
                    if (oEmployeeProfile.Employee != null)
                        oEmployeeProfiles.Add(oEmployeeProfile);

                }
                TSProfile.employeeProfiles = oEmployeeProfiles;

                List<NorlaVio.Presentation.PE.EquipmentProfile> oEquipmentProfiles = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

                // Equipment is gathered from project-equipment link rows, in the same way as
                // staff.
                List<ProjectEquipment> oProjectEquipments = ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, oTimeSheet.ID);
                foreach (ProjectEquipment oProjectEquipment in oProjectEquipments)
                {
                    NorlaVio.Presentation.PE.EquipmentProfile oEquipmentProfile = EquipmentProfile.FindByID(oProjectEquipment.EquipID);
                    // Equipment whose profile has no Equipment record is left out, the same way as
                    // employees.
                    if (oEquipmentProfile.Equipment != null)
                        oEquipmentProfiles.Add(oEquipmentProfile);
                }
                TSProfile.equipmentProfiles = oEquipmentProfiles;

            }
            // The caller always gets a profile object; a null Project on it signals that nothing
            // was found.
            return TSProfile;
        }

        /// <summary>
        /// value1 serves twice: as the project ID for the lookup and as the value for the first
        /// timesheet filter, so it must convert to an int.
        /// </summary>
        public static NorlaVio.Presentation.PE.ProjectProfile FindBy(
            TimeSheetFields fieldName1, string operatorType1, object value1,
            TimeSheetFields fieldName2, string operatorType2, object value2,
            TimeSheetFields fieldName3, string operatorType3, object value3
            )
        {
            NorlaVio.Presentation.PE.ProjectProfile TSProfile = new NorlaVio.Presentation.PE.ProjectProfile();
            
            // For example, a value1 of "42" loads project 42 and also becomes the value for the
            // first timesheet condition. If the project is not found, no timesheet, staff or
            // equipment queries run.
            Project oProject = Projects.FindByID(Convert.ToInt32(value1));
            if (oProject != null)
            {
                TSProfile.Project = oProject;

                Customer oClient = Customers.FindByID(oProject.ClientID);
                TSProfile.Client = oClient;

                // The equipment and labour rate IDs stored on the project are resolved to their
                // rate records. Like the client, these are assigned even when the lookup returns
                // null.
                EquipmentChargeRate oEqRate = EquipmentChargeRates.FindByID(oProject.EquipChargeRate);
                TSProfile.equipRate = oEqRate;

                EmployeeChargeRate oEmployRate = EmployeeChargeRates.FindByID(oProject.LabourChargeRate);
                TSProfile.employRate = oEmployRate;

                List<NorlaVio.Presentation.PE.TimeSheetProfile> oTimeSheetProfiles = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();

                // The three timesheet conditions are always joined with AND.
                List<TimeSheet> oTimeSheets = TimeSheets.FindBy(
                    fieldName1, operatorType1, value1, "AND",
                    fieldName2, operatorType2, value2, "AND",
                    fieldName3, operatorType3, value3);
                // Only timesheets that match all three conditions are profiled, so the list can be
                // empty even when the project has timesheets.
                foreach (TimeSheet oTs in oTimeSheets)
                {
                    NorlaVio.Presentation.PE.TimeSheetProfile tsProfile = TimeSheetProfile.FindByID(oTs.ID);
                    oTimeSheetProfiles.Add(tsProfile);
                }
                TSProfile.timesheets = oTimeSheetProfiles;

                List<NorlaVio.Presentation.PE.EmployeeProfile> oEmployeeProfiles = new List<NorlaVio.Presentation.PE.EmployeeProfile>();

                // Staff and equipment are selected by the project's ID alone, so the three
                // timesheet conditions do not narrow them.
                List<ProjectEmployee> oProjectEmployees = ProjectEmployees.FindBy(ProjectEmployeeFields.ProjectID, oProject.ID);
                foreach (ProjectEmployee oProjectEmployee in oProjectEmployees)
                {
                    NorlaVio.Presentation.PE.EmployeeProfile oEmployeeProfile = EmployeeProfile.FindByID(oProjectEmployee.EmpID);
                    // Unlike FindByID, employee and equipment profiles are added here without
                    // checking that their record exists.
                    oEmployeeProfiles.Add(oEmployeeProfile);

                }
                // Because there is no Employee check here, this list can hold profiles whose
                // Employee is null.
                TSProfile.employeeProfiles = oEmployeeProfiles;

                List<NorlaVio.Presentation.PE.EquipmentProfile> oEquipmentProfiles = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

                List<ProjectEquipment> oProjectEquipments = ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, oProject.ID);
                foreach (ProjectEquipment oProjectEquipment in oProjectEquipments)
                {
                    NorlaVio.Presentation.PE.EquipmentProfile oEquipmentProfile = EquipmentProfile.FindByID(oProjectEquipment.EquipID);
                    oEquipmentProfiles.Add(oEquipmentProfile);

                }
                TSProfile.equipmentProfiles = oEquipmentProfiles;

            }


            // As in FindByID, a project that was not found still returns a non-null profile with
            // only its constructor defaults.
            return TSProfile;
        }

        public static List<NorlaVio.Presentation.PE.ProjectProfile> Find()
        {
            // The result holds one entry per project returned by Projects.Find and is empty when
            // there are none.
            List<NorlaVio.Presentation.PE.ProjectProfile> TSProfiles = new List<NorlaVio.Presentation.PE.ProjectProfile>();
            
            // Gives one full profile per project, built the same way as FindByID.
            List<Project> oTimeSheets = Projects.Find();
            foreach (Project oTimeSheet in oTimeSheets)
            {
                // Every project repeats all of FindByID's lookups, so the total cost grows with
                // each project's timesheets, staff and equipment.
                NorlaVio.Presentation.PE.ProjectProfile tsProfile = FindByID(oTimeSheet.ID);
                TSProfiles.Add(tsProfile);
            }
            return TSProfiles;
        }
    }
}
