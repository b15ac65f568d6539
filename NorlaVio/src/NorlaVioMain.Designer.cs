using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraBars;
using DevExpress.Utils;
using NorlaVio.Properties;

namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {

        private void InitializeComponentPart3()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(NorlaVioMain));
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            // 
            // barSubItem16
            // 
            this.barSubItem16.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCustomerCategories),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCustomerTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuMarketTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCustomerSiteConditions)});
            this.barSubItem16.Name = "barSubItem16";
            // 
            // btnCustomerCategories
            // 
            this.btnCustomerCategories.Caption = "Customer Categories";
            this.btnCustomerCategories.Id = 323;
            this.btnCustomerCategories.Name = "btnCustomerCategories";
            this.btnCustomerCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCustomerCategories_ItemClick);
            // 
            // mnuCustomerTypes
            // 
            this.mnuCustomerTypes.Caption = "Customer Types";
            this.mnuCustomerTypes.Id = 26;
            this.mnuCustomerTypes.ImageIndex = 0;
            this.mnuCustomerTypes.Name = "mnuCustomerTypes";
            this.mnuCustomerTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCustomerTypes_ItemClick);
            // 
            // mnuMarketTypes
            // 
            this.mnuMarketTypes.Caption = "Market Types";
            this.mnuMarketTypes.Glyph = global::NorlaVio.Properties.Resources.Prefs1;
            this.mnuMarketTypes.Id = 27;
            this.mnuMarketTypes.Name = "mnuMarketTypes";
            this.mnuMarketTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuMarketTypes_ItemClick);
            // 
            // btnCustomerSiteConditions
            // 
            this.btnCustomerSiteConditions.Caption = "Site Conditions";
            this.btnCustomerSiteConditions.Id = 317;
            this.btnCustomerSiteConditions.Name = "btnCustomerSiteConditions";
            this.btnCustomerSiteConditions.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCustomerSiteConditions_ItemClick);
            // 
            // barSubItem14
            // 
            this.barSubItem14.Caption = "Documents";
            this.barSubItem14.Glyph = global::NorlaVio.Properties.Resources.KnowledgeBase1;
            this.barSubItem14.Id = 152;
            this.barSubItem14.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDocCategories),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDocTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDocGroups)});
            this.barSubItem14.Name = "barSubItem14";
            // 
            // mnuDocCategories
            // 
            this.mnuDocCategories.Caption = "Document Categories";
            this.mnuDocCategories.Glyph = global::NorlaVio.Properties.Resources.DocCategories24;
            this.mnuDocCategories.Id = 132;
            this.mnuDocCategories.Name = "mnuDocCategories";
            this.mnuDocCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDocCategories_ItemClick);
            // 
            // mnuDocTypes
            // 
            this.mnuDocTypes.Caption = "Document Types";
            this.mnuDocTypes.Id = 133;
            this.mnuDocTypes.Name = "mnuDocTypes";
            this.mnuDocTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDocTypes_ItemClick);
            // 
            // mnuDocGroups
            // 
            this.mnuDocGroups.Caption = "Document Groups";
            this.mnuDocGroups.Id = 238;
            this.mnuDocGroups.Name = "mnuDocGroups";
            this.mnuDocGroups.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDocGroups_ItemClick);
            // 
            // mnuEmployeeItems
            // 
            this.mnuEmployeeItems.Caption = "People";
            this.mnuEmployeeItems.Glyph = global::NorlaVio.Properties.Resources.Crew32;
            this.mnuEmployeeItems.Id = 153;
            this.mnuEmployeeItems.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployees2),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployeeAllowances),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployeeChargeRates),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCrews, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCrewTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRoles),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuLicenses, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTraining)});
            this.mnuEmployeeItems.Name = "mnuEmployeeItems";
            // 
            // mnuEmployees2
            // 
            this.mnuEmployees2.Caption = "People";
            this.mnuEmployees2.Glyph = global::NorlaVio.Properties.Resources.Employees;
            this.mnuEmployees2.Id = 33;
            this.mnuEmployees2.ImageIndex = 0;
            this.mnuEmployees2.Name = "mnuEmployees2";
            this.mnuEmployees2.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEmployees_ItemClick);
            // 
            // mnuEmployeeAllowances
            // 
            this.mnuEmployeeAllowances.Caption = "Allowances";
            this.mnuEmployeeAllowances.Id = 146;
            this.mnuEmployeeAllowances.Name = "mnuEmployeeAllowances";
            this.mnuEmployeeAllowances.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEmployeeAllowances_ItemClick);
            // 
            // mnuEmployeeChargeRates
            // 
            this.mnuEmployeeChargeRates.Caption = "Charge Rates";
            this.mnuEmployeeChargeRates.Glyph = global::NorlaVio.Properties.Resources.money24;
            this.mnuEmployeeChargeRates.Id = 226;
            this.mnuEmployeeChargeRates.Name = "mnuEmployeeChargeRates";
            this.mnuEmployeeChargeRates.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEmployeeChargeRates_ItemClick);
            // 
            // mnuCrews
            // 
            this.mnuCrews.Caption = "Crews";
            this.mnuCrews.Glyph = ((System.Drawing.Image)(resources.GetObject("mnuCrews.Glyph")));
            this.mnuCrews.Id = 167;
            this.mnuCrews.Name = "mnuCrews";
            this.mnuCrews.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCrews_ItemClick);
            // 
            // mnuCrewTypes
            // 
            this.mnuCrewTypes.Caption = "Crew Types";
            this.mnuCrewTypes.Id = 250;
            this.mnuCrewTypes.Name = "mnuCrewTypes";
            this.mnuCrewTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCrewTypes_ItemClick);
            // 
            // btnRoles
            // 
            this.btnRoles.Caption = "Roles";
            this.btnRoles.Id = 222;
            this.btnRoles.Name = "btnRoles";
            this.btnRoles.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRoles_ItemClick);
            // 
            // mnuLicenses
            // 
            this.mnuLicenses.Caption = "Licenses";
            this.mnuLicenses.Glyph = global::NorlaVio.Properties.Resources.IDCard;
            this.mnuLicenses.Id = 155;
            this.mnuLicenses.Name = "mnuLicenses";
            this.mnuLicenses.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuLicenses_ItemClick);
            // 
            // mnuTraining
            // 
            this.mnuTraining.Caption = "Training";
            this.mnuTraining.Glyph = global::NorlaVio.Properties.Resources.certificate2_24;
            this.mnuTraining.Id = 170;
            this.mnuTraining.Name = "mnuTraining";
            this.mnuTraining.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTraining_ItemClick);
            // 
            // barSubItem13
            // 
            this.barSubItem13.Caption = "Assets";
            this.barSubItem13.Glyph = global::NorlaVio.Properties.Resources.BrowseEquip1;
            this.barSubItem13.Id = 151;
            this.barSubItem13.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipCategories),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipStatus),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTemplates, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuPreStartIssues),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEquipCertifications, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipmentChargeRates),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCollectSNMPData, true)});
            this.barSubItem13.Name = "barSubItem13";
            // 
            // mnuEquipCategories
            // 
            this.mnuEquipCategories.Caption = "Asset Categories";
            this.mnuEquipCategories.Id = 82;
            this.mnuEquipCategories.ImageIndex = 99;
            this.mnuEquipCategories.Name = "mnuEquipCategories";
            this.mnuEquipCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEquipCategories_ItemClick);
            // 
            // mnuEquipStatus
            // 
            this.mnuEquipStatus.Caption = "Asset Status";
            this.mnuEquipStatus.Id = 147;
            this.mnuEquipStatus.Name = "mnuEquipStatus";
            this.mnuEquipStatus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEquipStatus_ItemClick);
            // 
            // mnuEquipTypes
            // 
            this.mnuEquipTypes.Caption = "Asset Types";
            this.mnuEquipTypes.Glyph = global::NorlaVio.Properties.Resources.EquipCategories24;
            this.mnuEquipTypes.Id = 28;
            this.mnuEquipTypes.ImageIndex = 11;
            this.mnuEquipTypes.Name = "mnuEquipTypes";
            this.mnuEquipTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEquipTypes_ItemClick);
            // 
            // mnuTemplates
            // 
            this.mnuTemplates.Caption = "Service Templates";
            this.mnuTemplates.Glyph = global::NorlaVio.Properties.Resources.Tools4;
            this.mnuTemplates.Id = 117;
            this.mnuTemplates.Name = "mnuTemplates";
            this.mnuTemplates.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTemplates_ItemClick);
            // 
            // mnuPreStartIssues
            // 
            this.mnuPreStartIssues.Caption = "Inspection Issues";
            this.mnuPreStartIssues.Id = 157;
            this.mnuPreStartIssues.Name = "mnuPreStartIssues";
            this.mnuPreStartIssues.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuPreStartIssues_ItemClick);
            // 
            // btnEquipCertifications
            // 
            this.btnEquipCertifications.Caption = "Asset Certifications";
            this.btnEquipCertifications.Glyph = global::NorlaVio.Properties.Resources.certificate32;
            this.btnEquipCertifications.Id = 215;
            this.btnEquipCertifications.Name = "btnEquipCertifications";
            this.btnEquipCertifications.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEquipCertifications_ItemClick);
            // 
            // mnuEquipmentChargeRates
            // 
            this.mnuEquipmentChargeRates.Caption = "Charge Rates";
            this.mnuEquipmentChargeRates.Glyph = global::NorlaVio.Properties.Resources.money24;
            this.mnuEquipmentChargeRates.Id = 227;
            this.mnuEquipmentChargeRates.Name = "mnuEquipmentChargeRates";
            this.mnuEquipmentChargeRates.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEquipmentChargeRates_ItemClick);
            // 
            // mnuCollectSNMPData
            // 
            this.mnuCollectSNMPData.Caption = "Collect SNMP Data";
            this.mnuCollectSNMPData.Id = 294;
            this.mnuCollectSNMPData.Name = "mnuCollectSNMPData";
            this.mnuCollectSNMPData.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.mnuCollectSNMPData.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCollectSNMPData_ItemClick);
            // 
            // mnuSubSafety
            // 
            this.mnuSubSafety.Caption = "Health && Safety";
            this.mnuSubSafety.Glyph = global::NorlaVio.Properties.Resources.Hazards24;
            this.mnuSubSafety.Id = 216;
            this.mnuSubSafety.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCertifications),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnControlMSDS),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnControlHazards),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSOPs),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuIncidentTypes, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuIncidentCategories),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuIncidentStatus),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuInjuryTypes, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuInjuryResponses),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBodyParts),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDamageTypes, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDamageResponses),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSafetyHierarchy, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCorrectiveActions)});
            this.mnuSubSafety.Name = "mnuSubSafety";
            // 
            // mnuCertifications
            // 
            this.mnuCertifications.Caption = "Certifications";
            this.mnuCertifications.Id = 217;
            this.mnuCertifications.Name = "mnuCertifications";
            this.mnuCertifications.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCertifications_ItemClick_1);
            // 
            // btnControlMSDS
            // 
            this.btnControlMSDS.Caption = "SDS";
            this.btnControlMSDS.Id = 341;
            this.btnControlMSDS.Name = "btnControlMSDS";
            this.btnControlMSDS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnMSDS_ItemClick);
            // 
            // btnControlHazards
            // 
            this.btnControlHazards.Caption = "NOHSC Hazards";
            this.btnControlHazards.Glyph = global::NorlaVio.Properties.Resources.Hazards24;
            this.btnControlHazards.Id = 210;
            this.btnControlHazards.Name = "btnControlHazards";
            this.btnControlHazards.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnHazards_ItemClick);
            // 
            // btnSOPs
            // 
            this.btnSOPs.Caption = "SOPs";
            this.btnSOPs.Id = 212;
            this.btnSOPs.Name = "btnSOPs";

            toolTipTitleItem1.Text = "Standard Operating Procedures (SOPs)";
            superToolTip1.Items.Add(toolTipTitleItem1);
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Base training articles\r\n";
            superToolTip1.Items.Add(toolTipItem1);
            this.btnSOPs.SuperTip = superToolTip1;

            this.btnSOPs.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSOPs_ItemClick);
            // 
            // mnuIncidentTypes
            // 
            this.mnuIncidentTypes.Caption = "Incident Types";
            this.mnuIncidentTypes.Id = 296;
            this.mnuIncidentTypes.Name = "mnuIncidentTypes";
            this.mnuIncidentTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuIncidentTypes_ItemClick);
            // 
            // mnuIncidentCategories
            // 
            this.mnuIncidentCategories.Caption = "Incident Categories";
            this.mnuIncidentCategories.Id = 297;
            this.mnuIncidentCategories.Name = "mnuIncidentCategories";
            this.mnuIncidentCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuIncidentCategories_ItemClick);
            // 
            // mnuIncidentStatus
            // 
            this.mnuIncidentStatus.Caption = "Incident Status";
            this.mnuIncidentStatus.Id = 298;
            this.mnuIncidentStatus.Name = "mnuIncidentStatus";
            this.mnuIncidentStatus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuIncidentStatus_ItemClick);
            // 
            // mnuInjuryTypes
            // 
            this.mnuInjuryTypes.Caption = "Injury Types";
            this.mnuInjuryTypes.Id = 299;
            this.mnuInjuryTypes.Name = "mnuInjuryTypes";
            this.mnuInjuryTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuInjuryTypes_ItemClick);
            // 
            // mnuInjuryResponses
            // 
            this.mnuInjuryResponses.Caption = "Injury Responses";
            this.mnuInjuryResponses.Id = 300;
            this.mnuInjuryResponses.Name = "mnuInjuryResponses";
            this.mnuInjuryResponses.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuInjuryResponses_ItemClick);
            // 
            // mnuBodyParts
            // 
            this.mnuBodyParts.Caption = "Injury Body Parts";
            this.mnuBodyParts.Id = 301;
            this.mnuBodyParts.Name = "mnuBodyParts";
            this.mnuBodyParts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBodyParts_ItemClick);
            // 
            // mnuDamageTypes
            // 
            this.mnuDamageTypes.Caption = "Damage Types";
            this.mnuDamageTypes.Id = 302;
            this.mnuDamageTypes.Name = "mnuDamageTypes";
            this.mnuDamageTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDamageTypes_ItemClick);
            // 
            // mnuDamageResponses
            // 
            this.mnuDamageResponses.Caption = "Damage Responses";
            this.mnuDamageResponses.Id = 303;
            this.mnuDamageResponses.Name = "mnuDamageResponses";
            this.mnuDamageResponses.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDamageResponses_ItemClick);
            // 
            // barSubItem12
            // 
            this.barSubItem12.Caption = "Jobs";
            this.barSubItem12.Glyph = global::NorlaVio.Properties.Resources.Tools;
            this.barSubItem12.Id = 150;
            this.barSubItem12.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuChargeTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobCategories, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobCauses),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobPriorities),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobSources),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobStatusCodes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuFailureCodes, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSatisfactions, true)});
            this.barSubItem12.Name = "barSubItem12";
            // 
            // mnuChargeTypes
            // 
            this.mnuChargeTypes.Caption = "Charge Types";
            this.mnuChargeTypes.Id = 144;
            this.mnuChargeTypes.Name = "mnuChargeTypes";
            this.mnuChargeTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuChargeTypes_ItemClick);
            // 
            // mnuJobCategories
            // 
            this.mnuJobCategories.Caption = "Job Categories";
            this.mnuJobCategories.Glyph = global::NorlaVio.Properties.Resources.Prefs2;
            this.mnuJobCategories.Id = 273;
            this.mnuJobCategories.Name = "mnuJobCategories";
            this.mnuJobCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobCategories_ItemClick);
            // 
            // mnuJobCauses
            // 
            this.mnuJobCauses.Caption = "Job Causes";
            this.mnuJobCauses.Id = 36;
            this.mnuJobCauses.ImageIndex = 31;
            this.mnuJobCauses.Name = "mnuJobCauses";
            this.mnuJobCauses.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobCauses_ItemClick);
            // 
            // mnuJobPriorities
            // 
            this.mnuJobPriorities.Caption = "Job Priorities";
            this.mnuJobPriorities.Glyph = global::NorlaVio.Properties.Resources.chklst;
            this.mnuJobPriorities.Id = 37;
            this.mnuJobPriorities.ImageIndex = 9;
            this.mnuJobPriorities.Name = "mnuJobPriorities";
            this.mnuJobPriorities.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobPriorities_ItemClick);
            // 
            // mnuJobSources
            // 
            this.mnuJobSources.Caption = "Job Sources";
            this.mnuJobSources.Id = 309;
            this.mnuJobSources.Name = "mnuJobSources";
            this.mnuJobSources.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobSources_ItemClick);
            // 
            // mnuJobStatusCodes
            // 
            this.mnuJobStatusCodes.Caption = "Job Status";
            this.mnuJobStatusCodes.Glyph = global::NorlaVio.Properties.Resources.TrafficLights;
            this.mnuJobStatusCodes.Id = 30;
            this.mnuJobStatusCodes.ImageIndex = 57;
            this.mnuJobStatusCodes.Name = "mnuJobStatusCodes";
            this.mnuJobStatusCodes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobStausCodes_ItemClick);
            // 
            // mnuJobTypes
            // 
            this.mnuJobTypes.Caption = "Job Types";
            this.mnuJobTypes.Id = 29;
            this.mnuJobTypes.ImageIndex = 91;
            this.mnuJobTypes.Name = "mnuJobTypes";
            this.mnuJobTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobTypes_ItemClick);
            // 
            // mnuFailureCodes
            // 
            this.mnuFailureCodes.Caption = "Failure Codes";
            this.mnuFailureCodes.Id = 306;
            this.mnuFailureCodes.Name = "mnuFailureCodes";
            this.mnuFailureCodes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuFailureCodes_ItemClick);
            // 
            // mnuSatisfactions
            // 
            this.mnuSatisfactions.Caption = "Survey Results";
            this.mnuSatisfactions.Id = 159;
            this.mnuSatisfactions.Name = "mnuSatisfactions";
            this.mnuSatisfactions.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSatisfactions_ItemClick);
            // 
            // mnuControlOps
            // 
            this.mnuControlOps.Caption = "Operations";
            this.mnuControlOps.Id = 242;
            this.mnuControlOps.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDepartments),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuGLCodes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuGroups),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuLocations),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuShifts),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSites)});
            this.mnuControlOps.Name = "mnuControlOps";
            // 
            // mnuDepartments
            // 
            this.mnuDepartments.Caption = "Departments";
            this.mnuDepartments.Glyph = global::NorlaVio.Properties.Resources.family_tree_icon;
            this.mnuDepartments.Id = 32;
            this.mnuDepartments.ImageIndex = 51;
            this.mnuDepartments.Name = "mnuDepartments";
            this.mnuDepartments.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDepartments_ItemClick);
            // 
            // mnuGLCodes
            // 
            this.mnuGLCodes.Caption = "General Ledger Codes";
            this.mnuGLCodes.Id = 308;
            this.mnuGLCodes.Name = "mnuGLCodes";
            this.mnuGLCodes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuGLCodes_ItemClick);
            // 
            // mnuGroups
            // 
            this.mnuGroups.Caption = "Groups";
            this.mnuGroups.Glyph = global::NorlaVio.Properties.Resources.Group24;
            this.mnuGroups.Id = 149;
            this.mnuGroups.Name = "mnuGroups";
            this.mnuGroups.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuGroups_ItemClick);
            // 
            // mnuLocations
            // 
            this.mnuLocations.Caption = "Locations";
            this.mnuLocations.Id = 31;
            this.mnuLocations.ImageIndex = 115;
            this.mnuLocations.Name = "mnuLocations";
            this.mnuLocations.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuLocations_ItemClick);
            // 
            // mnuShifts
            // 
            this.mnuShifts.Caption = "Shifts";
            this.mnuShifts.Glyph = global::NorlaVio.Properties.Resources.Clock;
            this.mnuShifts.Id = 160;
            this.mnuShifts.Name = "mnuShifts";
            this.mnuShifts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuShifts_ItemClick);
            // 
            // mnuSites
            // 
            this.mnuSites.Caption = "Sites";
            this.mnuSites.Id = 243;
            this.mnuSites.Name = "mnuSites";
            this.mnuSites.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSites_ItemClick);
            // 
            // mnuControlProjects
            // 
            this.mnuControlProjects.Caption = "Projects";
            this.mnuControlProjects.Glyph = global::NorlaVio.Properties.Resources._104_index_cards;
            this.mnuControlProjects.Id = 171;
            this.mnuControlProjects.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectStatus),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjectTypes)});
            this.mnuControlProjects.Name = "mnuControlProjects";
            // 
            // mnuProjectStatus
            // 
            this.mnuProjectStatus.Caption = "Project Status";
            this.mnuProjectStatus.Id = 142;
            this.mnuProjectStatus.Name = "mnuProjectStatus";
            this.mnuProjectStatus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProjectStatus_ItemClick);
            // 
            // mnuProjectTypes
            // 
            this.mnuProjectTypes.Caption = "Project Types";
            this.mnuProjectTypes.Id = 143;
            this.mnuProjectTypes.Name = "mnuProjectTypes";
            this.mnuProjectTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProjectTypes_ItemClick);
            // 
            // mnuStockControl
            // 
            this.mnuStockControl.Caption = "Stock Control";
            this.mnuStockControl.Glyph = global::NorlaVio.Properties.Resources.stock_control;
            this.mnuStockControl.Id = 218;
            this.mnuStockControl.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuStockTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProductCategories),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuStockStores),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSuppliersControl, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSupplierTypes),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuUoM, true)});
            this.mnuStockControl.Name = "mnuStockControl";
            // 
            // mnuStockTypes
            // 
            this.mnuStockTypes.Caption = "Stock Types";
            this.mnuStockTypes.Id = 174;
            this.mnuStockTypes.Name = "mnuStockTypes";
            this.mnuStockTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuStockTypes_ItemClick);
            // 
            // mnuProductCategories
            // 
            this.mnuProductCategories.Caption = "Stock Categories";
            this.mnuProductCategories.Id = 224;
            this.mnuProductCategories.Name = "mnuProductCategories";
            this.mnuProductCategories.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuProductCategories_ItemClick);
            // 
            // mnuStockStores
            // 
            this.mnuStockStores.Caption = "Store Locations";
            this.mnuStockStores.Id = 278;
            this.mnuStockStores.Name = "mnuStockStores";
            this.mnuStockStores.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuStockStores_ItemClick);
            // 
            // mnuSuppliersControl
            // 
            this.mnuSuppliersControl.Caption = "Suppliers";
            this.mnuSuppliersControl.Id = 240;
            this.mnuSuppliersControl.Name = "mnuSuppliersControl";
            this.mnuSuppliersControl.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSuppliersControl_ItemClick);
            // 
            // mnuSupplierTypes
            // 
            this.mnuSupplierTypes.Caption = "Supplier Types";
            this.mnuSupplierTypes.Id = 237;
            this.mnuSupplierTypes.Name = "mnuSupplierTypes";
            this.mnuSupplierTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSupplierTypes_ItemClick);
            // 
            // mnuUoM
            // 
            this.mnuUoM.Caption = "Units of Measure";
            this.mnuUoM.Id = 163;
            this.mnuUoM.Name = "mnuUoM";
            this.mnuUoM.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuUoM_ItemClick);
            // 
            // mnuControlTasks
            // 
            this.mnuControlTasks.Caption = "Tasks";
            this.mnuControlTasks.Id = 327;
            this.mnuControlTasks.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTaskStatus),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTaskType)});
            this.mnuControlTasks.Name = "mnuControlTasks";
            // 
            // mnuTaskStatus
            // 
            this.mnuTaskStatus.Caption = "Task Status";
            this.mnuTaskStatus.Id = 328;
            this.mnuTaskStatus.Name = "mnuTaskStatus";
            this.mnuTaskStatus.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTaskStatus_ItemClick);
            // 
            // mnuTaskType
            // 
            this.mnuTaskType.Caption = "Task Type";
            this.mnuTaskType.Id = 329;
            this.mnuTaskType.Name = "mnuTaskType";
            this.mnuTaskType.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTaskType_ItemClick);
            // 
            // mnuCouriers
            // 
            this.mnuCouriers.Caption = "Couriers";
            this.mnuCouriers.Glyph = global::NorlaVio.Properties.Resources.Courier;
            this.mnuCouriers.Id = 34;
            this.mnuCouriers.ImageIndex = 48;
            this.mnuCouriers.Name = "mnuCouriers";
            this.mnuCouriers.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCouriers_ItemClick);
            // 
            // btnVehicles
            // 
            this.btnVehicles.Caption = "Vehicles";
            this.btnVehicles.Glyph = global::NorlaVio.Properties.Resources.van_2;
            this.btnVehicles.Id = 112;
            this.btnVehicles.Name = "btnVehicles";
            this.btnVehicles.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnVehicles.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnVehicles_ItemClick);
            // 
            // btnVehicleTypes
            // 
            this.btnVehicleTypes.Caption = "Vehicle Types";
            this.btnVehicleTypes.Id = 113;
            this.btnVehicleTypes.Name = "btnVehicleTypes";
            this.btnVehicleTypes.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnVehicleTypes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnVehicleTypes_ItemClick);
            // 
            // btnBackup
            // 
            this.btnBackup.Caption = "Backup Data";
            this.btnBackup.Glyph = global::NorlaVio.Properties.Resources.SQLTransfer24;
            this.btnBackup.Id = 173;
            this.btnBackup.Name = "btnBackup";
            this.btnBackup.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnBackup.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBackup_ItemClick);
            // 
            // btnImport
            // 
            this.btnImport.Caption = "Import";
            this.btnImport.Glyph = global::NorlaVio.Properties.Resources.Backup;
            this.btnImport.Id = 109;
            this.btnImport.Name = "btnImport";
            this.btnImport.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnImport.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImport_ItemClick);
            // 
            // btnNotifications
            // 
            this.btnNotifications.Caption = "Notifications";
            this.btnNotifications.Glyph = global::NorlaVio.Properties.Resources.Loud_Hailer24;
            this.btnNotifications.Id = 245;
            this.btnNotifications.Name = "btnNotifications";
            this.btnNotifications.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNotifications_ItemClick);
            // 
            // mnuAuditLog
            // 
            this.mnuAuditLog.Caption = "Audit Log";
            this.mnuAuditLog.Glyph = global::NorlaVio.Properties.Resources.All3;
            this.mnuAuditLog.Id = 77;
            this.mnuAuditLog.ImageIndex = 58;
            this.mnuAuditLog.Name = "mnuAuditLog";
            this.mnuAuditLog.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAuditLog_ItemClick);
            // mnuWindows
            // 
            this.mnuWindows.Caption = "Windows";
            this.mnuWindows.Id = 85;
            this.mnuWindows.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCascade),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTileHorizontal),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTileVertical),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuMdiChildrenList, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSkin),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDashboard, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuDashboardViewer),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuTesting)});
            this.mnuWindows.Name = "mnuWindows";
            // 
            // mnuCascade
            // 
            this.mnuCascade.Caption = "Cascade";
            this.mnuCascade.Id = 86;
            this.mnuCascade.Name = "mnuCascade";
            this.mnuCascade.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCascade_ItemClick);
            // mnuTileHorizontal
            // 
            this.mnuTileHorizontal.Caption = "Tile (Horizontal)";
            this.mnuTileHorizontal.Id = 87;
            this.mnuTileHorizontal.Name = "mnuTileHorizontal";
            this.mnuTileHorizontal.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTileHorizontal_ItemClick);
            // mnuTileVertical
            // 
            this.mnuTileVertical.Caption = "Tile (Vertical)";
            this.mnuTileVertical.Id = 88;
            this.mnuTileVertical.Name = "mnuTileVertical";
            this.mnuTileVertical.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTileVertical_ItemClick);
            // 
            // mnuMdiChildrenList
            // 
            this.mnuMdiChildrenList.Caption = "Open Windows";
            this.mnuMdiChildrenList.Id = 89;
            this.mnuMdiChildrenList.Name = "mnuMdiChildrenList";
            // 
            // mnuSkin
            // 
            this.mnuSkin.Caption = "Theme";
            this.mnuSkin.Edit = this.repositoryItemComboBox3;
            this.mnuSkin.Id = 92;
            this.mnuSkin.Name = "mnuSkin";
            this.mnuSkin.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.mnuSkin.Width = 150;
            this.mnuSkin.EditValueChanged += new System.EventHandler(this.mnuSkin_EditValueChanged);
            this.mnuSkin.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSkin_ItemClick);
            // 
            // repositoryItemComboBox3
            // 
            this.repositoryItemComboBox3.AutoHeight = false;
            this.repositoryItemComboBox3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemComboBox3.DropDownRows = 13;
            this.repositoryItemComboBox3.Items.AddRange(new object[] {
            "none",
            "Black",
            "Blue",
            "Caramel",
            "Coffee",
            "Glass Oceans",
            "iMaginary",
            "Money Twins",
            "Lilian",
            "Liquid Sky",
            "London Liquid Sky",
            "Stardust",
            "The Asphalt World",
            "- Office2003",
            "- Flat",
            "- UltraFlat",
            "- Style3D"});
            this.repositoryItemComboBox3.Name = "repositoryItemComboBox3";
            // 
            // mnuDashboard
            // 
            this.mnuDashboard.Caption = "Dashboard Builder (beta)";
            this.mnuDashboard.Id = 286;
            this.mnuDashboard.Name = "mnuDashboard";
            this.mnuDashboard.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDashboard_ItemClick);
            // 
            // mnuDashboardViewer
            // 
            this.mnuDashboardViewer.Caption = "Dashboard Viewer";
            this.mnuDashboardViewer.Id = 287;
            this.mnuDashboardViewer.Name = "mnuDashboardViewer";
            this.mnuDashboardViewer.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuDashboardViewer_ItemClick);
            // 
            // mnuTesting
            // 
            this.mnuTesting.Caption = "Testing";
            this.mnuTesting.Id = 305;
            this.mnuTesting.Name = "mnuTesting";
            this.mnuTesting.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTesting_ItemClick);
            // mnuHelp
            // 
            this.mnuHelp.Caption = "Help";
            this.mnuHelp.Id = 22;
            this.mnuHelp.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuNorlaVioHelp),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCheckUpdates),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuNorlaVioWeb, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAbout)});
            this.mnuHelp.Name = "mnuHelp";
            // 
            // mnuNorlaVioHelp
            // 
            this.mnuNorlaVioHelp.Caption = "Help";
            this.mnuNorlaVioHelp.Id = 23;
            this.mnuNorlaVioHelp.Name = "mnuNorlaVioHelp";
            this.mnuNorlaVioHelp.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnHelp_ItemClick);
            // 
            // mnuCheckUpdates
            // 
            this.mnuCheckUpdates.Caption = "Check for Updates";
            this.mnuCheckUpdates.Id = 175;
            this.mnuCheckUpdates.Name = "mnuCheckUpdates";
            this.mnuCheckUpdates.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCheckUpdates_ItemClick);
            // 
            // mnuNorlaVioWeb
            // 
            this.mnuNorlaVioWeb.Caption = "NorlaVio on the Web";
            this.mnuNorlaVioWeb.Id = 24;
            this.mnuNorlaVioWeb.Name = "mnuNorlaVioWeb";
            this.mnuNorlaVioWeb.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuNorlaVioWeb_ItemClick);
            // 
            // mnuAbout
            // 
            this.mnuAbout.Caption = "About NorlaVio";
            this.mnuAbout.Id = 25;
            this.mnuAbout.Name = "mnuAbout";
            this.mnuAbout.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAbout_ItemClick);
            // 
            // btnHelp
            // 
            this.btnHelp.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnHelp.Caption = "Help";
            this.btnHelp.Glyph = global::NorlaVio.Properties.Resources.Help24;
            this.btnHelp.Id = 135;
            this.btnHelp.Name = "btnHelp";
            this.btnHelp.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnHelp_ItemClick);
            // 
            // btnMenuExit
            // 
            this.btnMenuExit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnMenuExit.Caption = "Exit";
            this.btnMenuExit.Glyph = global::NorlaVio.Properties.Resources.close_32x32;
            this.btnMenuExit.Id = 111;
            this.btnMenuExit.Name = "btnMenuExit";
            this.btnMenuExit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnMenuExit_ItemClick);
            // 
            // barMainToolBar
            // 
            this.barMainToolBar.BarAppearance.Normal.BackColor = System.Drawing.Color.LightSkyBlue;
            this.barMainToolBar.BarAppearance.Normal.BackColor2 = System.Drawing.Color.White;
            this.barMainToolBar.BarAppearance.Normal.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.barMainToolBar.BarAppearance.Normal.Options.UseBackColor = true;
            this.barMainToolBar.BarName = "Custom 2";
            this.barMainToolBar.DockCol = 0;
            this.barMainToolBar.DockRow = 1;
            this.barMainToolBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.barMainToolBar.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnShowNavBar),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnProjects),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowseCustomers),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEquipment),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnWorkOrders),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnQuotes, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrestarts),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnTimesheets),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnScheduler),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnStockControl, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEmployees),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDocs),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPhoneCall, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSMS),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnToDo),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnExit, true)});
            this.barMainToolBar.Text = "Custom 2";

            // 
            // btnShowNavBar
            // 
            this.btnShowNavBar.Caption = "Show NavBar";
            this.btnShowNavBar.Glyph = global::NorlaVio.Properties.Resources.Orange_Down_Arrow;
            this.btnShowNavBar.Id = 110;
            this.btnShowNavBar.ImageIndex = 7;
            this.btnShowNavBar.LargeImageIndex = 7;
            this.btnShowNavBar.Name = "btnShowNavBar";
            this.btnShowNavBar.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnShowNavBar_ItemClick);
            // 
            // btnProjects
            // 
            this.btnProjects.Caption = "Projects";
            this.btnProjects.Glyph = global::NorlaVio.Properties.Resources.Worker0a;
            this.btnProjects.Id = 141;
            this.btnProjects.Name = "btnProjects";

        }

    }
}
