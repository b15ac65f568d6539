using System.Collections.Generic;
using System.Windows.Forms;

using BrideRa.BusinessTier.BusinessEntities;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.PresentationLayer.UserInterface;
using DevExpress.XtraEditors;
using NorlaVio.UserInterface;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.Utils;
using NorlaVio.Import;

namespace NorlaVio
{
    partial class NorlaVioMain
    {
        /// <summary>
        /// Every bar item must already exist here; a true LinkPersistInfo flag starts a new group.
        /// </summary>
        private void InitializeComponentPart2()
        {
            barSubItem2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            mnuJobs.Caption = "Jobs";
            mnuJobs.Id = 16;
            mnuJobs.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddNewWorkOrder),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseWorkOrders),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseJobTasks),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseParts),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem5, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem6)});
            mnuJobs.Name = "mnuJobs";
            mnuAddNewWorkOrder.Caption = "Add New Job";
            mnuAddNewWorkOrder.Id = 42;
            mnuAddNewWorkOrder.ImageIndex = 40;
            mnuAddNewWorkOrder.Name = "mnuAddNewWorkOrder";
            mnuAddNewWorkOrder.ItemClick += new ItemClickEventHandler(mnuAddNewWorkOrder_ItemClick);
            mnuBrowseWorkOrders.Caption = "Browse Jobs";
            mnuBrowseWorkOrders.Id = 41;
            mnuBrowseWorkOrders.ImageIndex = 95;
            mnuBrowseWorkOrders.Name = "mnuBrowseWorkOrders";
            mnuBrowseWorkOrders.ItemClick += new ItemClickEventHandler(BrowseJobs_ItemClick);
            mnuBrowseJobTasks.Caption = "Browse Job Tasks";
            mnuBrowseJobTasks.Id = 339;
            mnuBrowseJobTasks.Name = "mnuBrowseJobTasks";
            mnuBrowseJobTasks.ItemClick += new ItemClickEventHandler(mnuBrowseJobTasks_ItemClick);
            mnuBrowseParts.Caption = "Browse Parts";
            mnuBrowseParts.Id = 225;
            mnuBrowseParts.Name = "mnuBrowseParts";
            mnuBrowseParts.ItemClick += new ItemClickEventHandler(mnuBrowseParts_ItemClick);
            barSubItem5.Caption = "Job Reports";
            barSubItem5.Id = 55;
            barSubItem5.ImageIndex = 95;
            barSubItem5.Name = "barSubItem5";
            barSubItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            barSubItem6.Caption = "Parts Reports";
            barSubItem6.Enabled = false;
            barSubItem6.Id = 56;
            barSubItem6.Name = "barSubItem6";
            barSubItem6.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            mnuQuote.Caption = "Quotes";
            mnuQuote.Id = 319;
            mnuQuote.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddQuote),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowseQuotes)});
            mnuQuote.Name = "mnuQuote";
            btnAddQuote.Caption = "New Quote";
            btnAddQuote.Id = 320;
            btnAddQuote.Name = "btnAddQuote";
            btnAddQuote.ItemClick += new ItemClickEventHandler(btnAddQuote_ItemClick);
            btnBrowseQuotes.Caption = "Browse Quotes";
            btnBrowseQuotes.Id = 321;
            btnBrowseQuotes.Name = "btnBrowseQuotes";
            btnBrowseQuotes.ItemClick += new ItemClickEventHandler(btnBrowseQuotes_ItemClick);
            // 
            // mnuOperations
            // 
            this.mnuOperations.Caption = "Operations";
            this.mnuOperations.Id = 120;
            this.mnuOperations.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuOpMeterReadings),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddPreStart, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowsePreStarts),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddTimesheet, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseTimesheets),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseTimesheetActivities),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseFuelTrans, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddFuelTrans)});
            this.mnuOperations.Name = "mnuOperations";
            this.mnuOpMeterReadings.Caption = "Meter Readings";
            this.mnuOpMeterReadings.Id = 261;
            this.mnuOpMeterReadings.Name = "mnuOpMeterReadings";
            this.mnuOpMeterReadings.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuMeterReadings_ItemClick);
            this.mnuAddPreStart.Caption = "Add New Inspection ";
            this.mnuAddPreStart.Id = 122;
            this.mnuAddPreStart.Name = "mnuAddPreStart";
            this.mnuAddPreStart.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddPreStart_ItemClick);
            this.mnuBrowsePreStarts.Caption = "Browse Inspection ";
            this.mnuBrowsePreStarts.Id = 121;
            this.mnuBrowsePreStarts.Name = "mnuBrowsePreStarts";
            this.mnuBrowsePreStarts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowsePreStarts_ItemClick);
            this.mnuAddTimesheet.Caption = "Add New Timesheet";
            this.mnuAddTimesheet.Id = 124;
            this.mnuAddTimesheet.Name = "mnuAddTimesheet";
            this.mnuAddTimesheet.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddTimesheet_ItemClick);
            this.mnuBrowseTimesheets.Caption = "Browse Timesheets";
            this.mnuBrowseTimesheets.Id = 123;
            this.mnuBrowseTimesheets.Name = "mnuBrowseTimesheets";
            this.mnuBrowseTimesheets.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseTimesheets_ItemClick);
            this.mnuBrowseTimesheetActivities.Caption = "Browse Timesheet Activities";
            this.mnuBrowseTimesheetActivities.Id = 272;
            this.mnuBrowseTimesheetActivities.Name = "mnuBrowseTimesheetActivities";
            this.mnuBrowseTimesheetActivities.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseTimesheetActivities_ItemClick);
            this.mnuBrowseFuelTrans.Caption = "Fuel Transactions";
            this.mnuBrowseFuelTrans.Id = 292;
            this.mnuBrowseFuelTrans.Name = "mnuBrowseFuelTrans";
            this.mnuBrowseFuelTrans.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseFuelTrans_ItemClick);
            this.mnuAddFuelTrans.Caption = "Add Fuel Transaction";
            this.mnuAddFuelTrans.Id = 293;
            this.mnuAddFuelTrans.Name = "mnuAddFuelTrans";
            this.mnuAddFuelTrans.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddFuelTrans_ItemClick);
            // 
            // mnuEmployees
            // 
            this.mnuEmployees.Caption = "People";
            this.mnuEmployees.Id = 197;
            this.mnuEmployees.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddEmployee),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseEmployees),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseLicenses, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSubLicenses),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseTraining, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSkillsMatrix),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuPeopleReports)});
            this.mnuEmployees.Name = "mnuEmployees";
            // 
            // mnuAddEmployee
            // 
            this.mnuAddEmployee.Caption = "Add Person";
            this.mnuAddEmployee.Glyph = global::NorlaVio.Properties.Resources.worker;
            this.mnuAddEmployee.Id = 199;
            this.mnuAddEmployee.Name = "mnuAddEmployee";
            this.mnuAddEmployee.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddEmployee_ItemClick);
            // 
            // mnuBrowseEmployees
            // 
            this.mnuBrowseEmployees.Caption = "Browse People";
            this.mnuBrowseEmployees.Glyph = global::NorlaVio.Properties.Resources.Employees;
            this.mnuBrowseEmployees.Id = 198;
            this.mnuBrowseEmployees.Name = "mnuBrowseEmployees";
            this.mnuBrowseEmployees.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseEmployees_ItemClick);
            // 
            // mnuBrowseLicenses
            // 
            this.mnuBrowseLicenses.Caption = "Licenses";
            this.mnuBrowseLicenses.Glyph = global::NorlaVio.Properties.Resources.IDCard;
            this.mnuBrowseLicenses.Id = 200;
            this.mnuBrowseLicenses.Name = "mnuBrowseLicenses";
            this.mnuBrowseLicenses.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuLicenses_ItemClick);
            // 
            // mnuSubLicenses
            // 
            this.mnuSubLicenses.Caption = "Licenses";
            this.mnuSubLicenses.Id = 290;
            this.mnuSubLicenses.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuUpdatePeopleLics)});
            this.mnuSubLicenses.Name = "mnuSubLicenses";
            this.mnuSubLicenses.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // mnuUpdatePeopleLics
            // 
            this.mnuUpdatePeopleLics.Caption = "Update Licenses";
            this.mnuUpdatePeopleLics.Id = 291;
            this.mnuUpdatePeopleLics.Name = "mnuUpdatePeopleLics";
            this.mnuUpdatePeopleLics.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.mnuUpdatePeopleLics.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuUpdatePeopleLics_ItemClick);
            // 
            // mnuBrowseTraining
            // 
            this.mnuBrowseTraining.Caption = "Training";
            this.mnuBrowseTraining.Glyph = global::NorlaVio.Properties.Resources.certificate2_16;
            this.mnuBrowseTraining.Id = 201;
            this.mnuBrowseTraining.Name = "mnuBrowseTraining";
            this.mnuBrowseTraining.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseTraining_ItemClick);
            // 
            // mnuSkillsMatrix
            // 
            this.mnuSkillsMatrix.Caption = "Skills Matrix";
            this.mnuSkillsMatrix.Id = 220;
            this.mnuSkillsMatrix.Name = "mnuSkillsMatrix";
            this.mnuSkillsMatrix.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.mnuSkillsMatrix.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSkillsMatrix_ItemClick);
            // 
            // mnuPeopleReports
            // 
            this.mnuPeopleReports.Caption = "Reports";
            this.mnuPeopleReports.Id = 265;
            this.mnuPeopleReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAnnualLeave),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTimesWorked)});
            this.mnuPeopleReports.Name = "mnuPeopleReports";
            // 
            // mnuAnnualLeave
            // 
            this.mnuAnnualLeave.Caption = "Annual Leave Report";
            this.mnuAnnualLeave.Id = 266;
            this.mnuAnnualLeave.Name = "mnuAnnualLeave";
            this.mnuAnnualLeave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAnnualLeave_ItemClick);
            // 
            // mnuTimesWorked
            // 
            this.mnuTimesWorked.Caption = "Times Worked";
            this.mnuTimesWorked.Id = 280;
            this.mnuTimesWorked.Name = "mnuTimesWorked";
            this.mnuTimesWorked.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTimesWorked_ItemClick);
            // 
            // mnuProjects
            // 
            this.mnuProjects.Caption = "Projects";
            this.mnuProjects.Id = 129;
            this.mnuProjects.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddNewProject),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseProjects),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectTasks, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddProjectTask),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectReports, true)});
            this.mnuProjects.Name = "mnuProjects";
            // 
            // mnuAddNewProject
            // 
            this.mnuAddNewProject.Caption = "Add New Project";
            this.mnuAddNewProject.Id = 131;
            this.mnuAddNewProject.Name = "mnuAddNewProject";
            this.mnuAddNewProject.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddNewProject_ItemClick);
            // 
            // mnuBrowseProjects
            // 
            this.mnuBrowseProjects.Caption = "Browse Projects";
            this.mnuBrowseProjects.Id = 130;
            this.mnuBrowseProjects.Name = "mnuBrowseProjects";
            this.mnuBrowseProjects.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseProjects_ItemClick);
            // 
            // mnuProjectTasks
            // 
            this.mnuProjectTasks.Caption = "Project Tasks";
            this.mnuProjectTasks.Id = 333;
            this.mnuProjectTasks.Name = "mnuProjectTasks";
            this.mnuProjectTasks.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProjectTasks_ItemClick);
            // 
            // mnuAddProjectTask
            // 
            this.mnuAddProjectTask.Caption = "Add Project Task";
            this.mnuAddProjectTask.Id = 334;
            this.mnuAddProjectTask.Name = "mnuAddProjectTask";
            this.mnuAddProjectTask.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddProjectTask_ItemClick);
            // 
            // mnuProjectReports
            // 
            this.mnuProjectReports.Caption = "Project Reports";
            this.mnuProjectReports.Id = 182;
            this.mnuProjectReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectCMS),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectBillings),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuGlobalProjRegister, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem5),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJackRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuRimRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuHydraulicRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuLadderRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSpacesRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuPressureRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuElectricalRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuWHRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuVehicleHeightsRegister),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuFRCSRegister)});
            this.mnuProjectReports.Name = "mnuProjectReports";
            // 
            // mnuProjectRegister
            // 
            this.mnuProjectRegister.Caption = "Register";
            this.mnuProjectRegister.Id = 183;
            this.mnuProjectRegister.Name = "mnuProjectRegister";
            // 
            // mnuProjectCMS
            // 
            this.mnuProjectCMS.Caption = "CMS Profile";
            this.mnuProjectCMS.Id = 184;
            this.mnuProjectCMS.Name = "mnuProjectCMS";
            // 
            // mnuProjectBillings
            // 
            this.mnuProjectBillings.Caption = "Project Billings";
            this.mnuProjectBillings.Id = 340;
            this.mnuProjectBillings.Name = "mnuProjectBillings";
            this.mnuProjectBillings.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProjectBillings_ItemClick);
            // 
            // mnuGlobalProjRegister
            // 
            this.mnuGlobalProjRegister.Caption = "Global Projects Register";
            this.mnuGlobalProjRegister.Id = 239;
            this.mnuGlobalProjRegister.Name = "mnuGlobalProjRegister";
            this.mnuGlobalProjRegister.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuGlobalProjRegister_ItemClick);
            // 
            // barButtonItem5
            // 
            this.barButtonItem5.Caption = "Equipment Certifications";
            this.barButtonItem5.Id = 209;
            this.barButtonItem5.Name = "barButtonItem5";
            // 
            // mnuJackRegister
            // 
            this.mnuJackRegister.Caption = "Jack and Stand Register";
            this.mnuJackRegister.Id = 187;
            this.mnuJackRegister.Name = "mnuJackRegister";
            // 
            // mnuRimRegister
            // 
            this.mnuRimRegister.Caption = "Rim Register";
            this.mnuRimRegister.Id = 188;
            this.mnuRimRegister.Name = "mnuRimRegister";
            // 
            // mnuHydraulicRegister
            // 
            this.mnuHydraulicRegister.Caption = "Hydraulic Tooling Register";
            this.mnuHydraulicRegister.Id = 189;
            this.mnuHydraulicRegister.Name = "mnuHydraulicRegister";
            // 
            // mnuLadderRegister
            // 
            this.mnuLadderRegister.Caption = "Ladder Register";
            this.mnuLadderRegister.Id = 190;
            this.mnuLadderRegister.Name = "mnuLadderRegister";
            // 
            // mnuSpacesRegister
            // 
            this.mnuSpacesRegister.Caption = "Confined Space Register";
            this.mnuSpacesRegister.Id = 191;
            this.mnuSpacesRegister.Name = "mnuSpacesRegister";
            // 
            // mnuPressureRegister
            // 
            this.mnuPressureRegister.Caption = "Pressure Vessels Register";
            this.mnuPressureRegister.Id = 192;
            this.mnuPressureRegister.Name = "mnuPressureRegister";
            // 
            // mnuElectricalRegister
            // 
            this.mnuElectricalRegister.Caption = "Electrical Register";
            this.mnuElectricalRegister.Id = 193;
            this.mnuElectricalRegister.Name = "mnuElectricalRegister";
            // 
            // mnuWHRegister
            // 
            this.mnuWHRegister.Caption = "W@H Register";
            this.mnuWHRegister.Id = 194;
            this.mnuWHRegister.Name = "mnuWHRegister";
            // 
            // mnuVehicleHeightsRegister
            // 
            this.mnuVehicleHeightsRegister.Caption = "Vehicle Heights Register";
            this.mnuVehicleHeightsRegister.Id = 195;
            this.mnuVehicleHeightsRegister.Name = "mnuVehicleHeightsRegister";
            // 
            // mnuFRCSRegister
            // 
            this.mnuFRCSRegister.Caption = "FRCS Register";
            this.mnuFRCSRegister.Id = 196;
            // 
            // superToolTip1
            // 
            SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            toolTipTitleItem1.Text = "FRCS Register";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Print a Fatal Risk Control Standards Register";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.mnuFRCSRegister.SuperTip = superToolTip1;
            this.mnuFRCSRegister.Name = "mnuFRCSRegister";

            mnuSafety.Caption = "Safety";
            mnuSafety.Id = 274;
            mnuSafety.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuRiskCalc),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseRisks),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuIncidents, true)});
            mnuSafety.Name = "mnuSafety";
            //
            // mnuRiskCalc
            // 
            this.mnuRiskCalc.Caption = "Risk Calculator";
            this.mnuRiskCalc.Id = 275;
            this.mnuRiskCalc.Name = "mnuRiskCalc";
            this.mnuRiskCalc.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuRiskCalc_ItemClick);
            // 
            // mnuBrowseRisks
            // 
            this.mnuBrowseRisks.Caption = "Browse Risk Assessments";
            this.mnuBrowseRisks.Id = 276;
            this.mnuBrowseRisks.Name = "mnuBrowseRisks";
            this.mnuBrowseRisks.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseRisks_ItemClick);
            this.mnuIncidents.Caption = "Browse Incidents";
            this.mnuIncidents.Id = 295;
            this.mnuIncidents.Name = "mnuIncidents";
            this.mnuIncidents.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuIncidents_ItemClick);

            mnuParts.Caption = "Stock Control";
            mnuParts.Id = 17;
            mnuParts.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddStockItem, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseStockItem),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseStockTransfers),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNewPO, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowsePO),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowsePOItems),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSuppliers, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSupplierInvoices),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReturnApproval, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReturnApprovals),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem26),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnMSDS, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnHazards)});
            mnuParts.Name = "mnuParts";
            mnuAddStockItem.Caption = "Add Stock Item";
            mnuAddStockItem.Id = 84;
            mnuAddStockItem.Name = "mnuAddStockItem";
            mnuAddStockItem.ItemClick += new ItemClickEventHandler(mnuAddStockItem_ItemClick);
            mnuBrowseStockItem.Caption = "Browse Stock Items";
            mnuBrowseStockItem.Id = 83;
            mnuBrowseStockItem.Name = "mnuBrowseStockItem";
            mnuBrowseStockItem.ItemClick += new ItemClickEventHandler(mnuBrowseStockItem_ItemClick);
            mnuBrowseStockTransfers.Caption = "Browse Stock Transfers";
            mnuBrowseStockTransfers.Id = 279;
            mnuBrowseStockTransfers.Name = "mnuBrowseStockTransfers";
            mnuBrowseStockTransfers.ItemClick += new ItemClickEventHandler(mnuBrowseStockTransfers_ItemClick);
            btnNewPO.Caption = "New Purchase Order";
            btnNewPO.Id = 119;
            btnNewPO.Name = "btnNewPO";
            btnNewPO.ItemClick += new ItemClickEventHandler(btnNewPO_ItemClick);
            btnBrowsePO.Caption = "Browse Purchase Orders";
            btnBrowsePO.Id = 125;
            btnBrowsePO.Name = "btnBrowsePO";
            btnBrowsePO.ItemClick += new ItemClickEventHandler(btnBrowsePO_ItemClick);
            btnBrowsePOItems.Caption = "Browse Purchase Order Items";
            btnBrowsePOItems.Id = 307;
            btnBrowsePOItems.Name = "btnBrowsePOItems";
            btnBrowsePOItems.ItemClick += new ItemClickEventHandler(btnBrowsePOItems_ItemClick);
            mnuSuppliers.Caption = "Suppliers";
            mnuSuppliers.Glyph = global::NorlaVio.Properties.Resources.Suppliers24;
            mnuSuppliers.Id = 114;
            mnuSuppliers.Name = "mnuSuppliers";
            mnuSuppliers.ItemClick += new ItemClickEventHandler(mnuSuppliers_ItemClick);
            mnuSupplierInvoices.Caption = "Supplier Invoices";
            mnuSupplierInvoices.Id = 145;
            mnuSupplierInvoices.Name = "mnuSupplierInvoices";
            mnuSupplierInvoices.ItemClick += new ItemClickEventHandler(mnuSupplierInvoices_ItemClick);
            mnuReturnApproval.Caption = "Raise Return Approval (RA)";
            mnuReturnApproval.Id = 246;
            mnuReturnApproval.Name = "mnuReturnApproval";
            mnuReturnApproval.ItemClick += new ItemClickEventHandler(mnuReturnApproval_ItemClick);
            mnuReturnApprovals.Caption = "Return Approvals";
            mnuReturnApprovals.Id = 247;
            mnuReturnApprovals.Name = "mnuReturnApprovals";
            mnuReturnApprovals.ItemClick += new ItemClickEventHandler(mnuReturnApprovals_ItemClick);
            barSubItem26.Caption = "Stock Reports";
            barSubItem26.Id = 269;
            barSubItem26.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAltParts),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuStockAvailability)});
            barSubItem26.Name = "barSubItem26";
            mnuAltParts.Caption = "Alternative Items";
            mnuAltParts.Id = 270;
            mnuAltParts.Name = "mnuAltParts";
            mnuAltParts.ItemClick += new ItemClickEventHandler(mnuAltParts_ItemClick);
            mnuStockAvailability.Caption = "Availability Report";
            mnuStockAvailability.Id = 271;
            mnuStockAvailability.Name = "mnuStockAvailability";
            mnuStockAvailability.ItemClick += new ItemClickEventHandler(mnuStockAvailability_ItemClick);
            btnMSDS.Caption = "MSDS Register";
            btnMSDS.Id = 211;
            btnMSDS.Name = "btnMSDS";
            btnMSDS.ItemClick += new ItemClickEventHandler(btnMSDS_ItemClick);
            btnHazards.Caption = "NOHSC Hazards";
            btnHazards.Glyph = global::NorlaVio.Properties.Resources.Hazards16;
            btnHazards.Id = 342;
            btnHazards.Name = "btnHazards";
            btnHazards.ItemClick += new ItemClickEventHandler(btnHazards_ItemClick);

            mnuScheduling.Caption = "Scheduling";
            mnuScheduling.Id = 18;
            mnuScheduling.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAssetScheduler),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjScheduler),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuScheduler),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem23, true)});
            mnuScheduling.Name = "mnuScheduling";
            mnuAssetScheduler.Caption = "Asset Schedule";
            mnuAssetScheduler.Id = 343;
            mnuAssetScheduler.Name = "mnuAssetScheduler";
            mnuAssetScheduler.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAssetScheduler_ItemClick);
            mnuProjScheduler.Caption = "Project Schedule";
            mnuProjScheduler.Id = 223;
            mnuProjScheduler.Name = "mnuProjScheduler";
            mnuProjScheduler.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProjScheduler_ItemClick);
            mnuScheduler.Caption = "Work Schedule";
            mnuScheduler.Id = 51;
            mnuScheduler.ImageIndex = 7;
            mnuScheduler.Name = "mnuScheduler";
            mnuScheduler.ItemClick += new ItemClickEventHandler(btnScheduler_ItemClick);
            barSubItem23.Caption = "Crew Scheduling";
            barSubItem23.Id = 231;
            barSubItem23.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnViewRosterSchedule),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddRoster),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAssignRoster),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnListIndividualRoster)});
            barSubItem23.Name = "barSubItem23";
            btnViewRosterSchedule.Caption = "View Roster Schedule";
            btnViewRosterSchedule.Id = 232;
            btnViewRosterSchedule.Name = "btnViewRosterSchedule";
            btnViewRosterSchedule.ItemClick += new ItemClickEventHandler(btnViewRosterSchedule_ItemClick);
            btnAddRoster.Caption = "Create New Roster";
            btnAddRoster.Id = 233;
            btnAddRoster.Name = "btnAddRoster";
            btnAddRoster.ItemClick += new ItemClickEventHandler(btnAddRoster_ItemClick);
            btnAssignRoster.Caption = "Assign a Roster";
            btnAssignRoster.Id = 234;
            btnAssignRoster.Name = "btnAssignRoster";
            btnAssignRoster.ItemClick += new ItemClickEventHandler(btnAssignRoster_ItemClick);
            btnListIndividualRoster.Caption = "List Roster Details for Individuals";
            btnListIndividualRoster.Id = 235;
            btnListIndividualRoster.Name = "btnListIndividualRoster";
            btnListIndividualRoster.ItemClick += new ItemClickEventHandler(btnListIndividualRoster_ItemClick);

            Shifts.Caption = "Control Files";
            Shifts.Id = 21;
            Shifts.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem22),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem9, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuControlCertifs),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem16),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem14),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployeeItems),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem13),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSubSafety),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem12),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuControlOps),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuControlProjects),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuStockControl),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuControlTasks),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCouriers, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnVehicles),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnVehicleTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBackup, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImport),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNotifications, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAuditLog)});
            Shifts.Name = "Shifts";
            Shifts.ItemPress += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuControl_ItemPress);
            barSubItem22.Caption = "Configurations";
            barSubItem22.Glyph = global::NorlaVio.Properties.Resources.Prefs3;
            barSubItem22.Id = 219;
            barSubItem22.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.mnuLayouts, "", false, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.Standard, "", ""),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuPrefs),
            new DevExpress.XtraBars.LinkPersistInfo(this.muPermissions),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTips),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuRawPrint)});
            barSubItem22.Name = "barSubItem22";
            mnuLayouts.Caption = "Layouts/Filters";
            mnuLayouts.Glyph = global::NorlaVio.Properties.Resources.Filter24;
            mnuLayouts.Id = 134;
            mnuLayouts.Name = "mnuLayouts";
            SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            toolTipTitleItem2.Text = "Layouts";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Manage Browse Form Layouts";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            mnuLayouts.SuperTip = superToolTip2;
            mnuLayouts.ItemClick += new ItemClickEventHandler(mnuLayouts_ItemClick);
            mnuPrefs.Caption = "Preferences";
            mnuPrefs.Glyph = global::NorlaVio.Properties.Resources.Prefs3;
            mnuPrefs.Id = 35;
            mnuPrefs.ImageIndex = 75;
            mnuPrefs.Name = "mnuPrefs";
            mnuPrefs.ItemClick += new ItemClickEventHandler(btnPrefs_ItemClick);
            muPermissions.Caption = "Permissions";
            muPermissions.Id = 347;
            muPermissions.Name = "muPermissions";
            muPermissions.ItemClick += new ItemClickEventHandler(muPermissions_ItemClick);
            mnuTips.Caption = "Tips";
            mnuTips.Glyph = global::NorlaVio.Properties.Resources.Exclamation16;
            mnuTips.Id = 161;
            mnuTips.Name = "mnuTips";
            mnuTips.ItemClick += new ItemClickEventHandler(mnuTips_ItemClick);
            mnuRawPrint.Caption = "Raw Print";
            mnuRawPrint.Id = 259;
            mnuRawPrint.Name = "mnuRawPrint";
            mnuRawPrint.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            mnuRawPrint.ItemClick += new ItemClickEventHandler(mnuRawPrint_ItemClick);
            barSubItem9.Caption = "Admin";
            barSubItem9.Id = 318;
            barSubItem9.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem3),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem21),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuPhonePriorities, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPhoneCallStatus),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuQuoteStatus, true)});
            barSubItem9.Name = "barSubItem9";
            barSubItem3.Caption = "Accounting";
            barSubItem3.Id = 313;
            barSubItem3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPayTypes)});
            barSubItem3.Name = "barSubItem3";
            btnPayTypes.Caption = "Payment Types";
            btnPayTypes.Id = 314;
            btnPayTypes.Name = "btnPayTypes";
            btnPayTypes.ItemClick += new ItemClickEventHandler(btnPayTypes_ItemClick);
            barSubItem21.Caption = "Charging";
            barSubItem21.Glyph = global::NorlaVio.Properties.Resources.money24;
            barSubItem21.Id = 257;
            barSubItem21.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBusinessRules),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnChargeGroups),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnJobChargeRates, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectChargeRates)});
            barSubItem21.Name = "barSubItem21";
            btnBusinessRules.Caption = "Business Rules";
            btnBusinessRules.Id = 255;
            btnBusinessRules.Name = "btnBusinessRules";
            btnBusinessRules.ItemClick += new ItemClickEventHandler(btnBusinessRules_ItemClick);
            btnChargeGroups.Caption = "Charge Groups";
            btnChargeGroups.Id = 256;
            btnChargeGroups.Name = "btnChargeGroups";
            btnChargeGroups.ItemClick += new ItemClickEventHandler(btnChargeGroups_ItemClick);
            btnJobChargeRates.Caption = "Job Charge Rates";
            btnJobChargeRates.Id = 258;
            btnJobChargeRates.Name = "btnJobChargeRates";
            btnJobChargeRates.ItemClick += new ItemClickEventHandler(btnJobChargeRates_ItemClick);
            mnuProjectChargeRates.Caption = "Project Charge Rates";
            mnuProjectChargeRates.Id = 253;
            mnuProjectChargeRates.Name = "mnuProjectChargeRates";
            mnuProjectChargeRates.ItemClick += new ItemClickEventHandler(mnuProjectChargeRates_ItemClick);
            mnuPhonePriorities.Caption = "Phone Call Priorities";
            mnuPhonePriorities.Id = 324;
            mnuPhonePriorities.Name = "mnuPhonePriorities";
            mnuPhonePriorities.ItemClick += new ItemClickEventHandler(mnuPhonePriorities_ItemClick);
            btnPhoneCallStatus.Caption = "Phone Call Status";
            btnPhoneCallStatus.Id = 310;
            btnPhoneCallStatus.Name = "btnPhoneCallStatus";
            btnPhoneCallStatus.ItemClick += new ItemClickEventHandler(btnPhoneCallStatus_ItemClick);
            mnuQuoteStatus.Caption = "Quote Status";
            mnuQuoteStatus.Id = 326;
            mnuQuoteStatus.Name = "mnuQuoteStatus";
            mnuQuoteStatus.ItemClick += new ItemClickEventHandler(mnuQuoteStatus_ItemClick);
            mnuControlCertifs.Caption = "Certifications";
            mnuControlCertifs.Id = 281;
            mnuControlCertifs.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCertifications),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCertGroups, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCertTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCertCategories)});
            mnuControlCertifs.Name = "mnuControlCertifs";
            btnCertifications.Caption = "Certifications";
            btnCertifications.Id = 285;
            btnCertifications.Name = "btnCertifications";
            btnCertifications.ItemClick += new ItemClickEventHandler(btnCertifications_ItemClick_1);
            mnuCertGroups.Caption = "Certification Groups";
            mnuCertGroups.Id = 282;
            mnuCertGroups.Name = "mnuCertGroups";
            mnuCertGroups.ItemClick += new ItemClickEventHandler(mnuCertGroups_ItemClick);
            mnuCertTypes.Caption = "Certification Types";
            mnuCertTypes.Id = 283;
            mnuCertTypes.Name = "mnuCertTypes";
            mnuCertTypes.ItemClick += new ItemClickEventHandler(mnuCertTypes_ItemClick);
            mnuCertCategories.Caption = "Certification Categories";
            mnuCertCategories.Id = 284;
            mnuCertCategories.Name = "mnuCertCategories";
            mnuCertCategories.ItemClick += new ItemClickEventHandler(mnuCertCategories_ItemClick);
            barSubItem16.Caption = "Customers";
            barSubItem16.Glyph = global::NorlaVio.Properties.Resources.People;
            barSubItem16.Id = 154;
        }
    }
}
