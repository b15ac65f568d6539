using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.Data.SqlClient;

using DevExpress.XtraBars;
using DevExpress.XtraWizard;





using NorlaVio.BusinessEntities;

using NorlaVio.UserInterface;

using DevExpress.XtraEditors;
using DevExpress.Utils;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraTreeList;
using DevExpress.XtraEditors.Repository;

namespace NorlaVio
{
    public partial class CRUDEmployee : BaseCRUD
    {
        #region Component Designer code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponentPart4()
        {
           // 
            // colIncidentTitle
            // 
            colIncidentTitle.Visible = true;
            colIncidentTitle.VisibleIndex = 2;
            colIncidentTitle.Width = 138;
            // 
            // colIncidentType
            // 
            this.colIncidentType.ColumnEdit = this.lupIncidentType;
            this.colIncidentType.FieldName = "IncidentType";
            this.colIncidentType.Name = "colIncidentType";
            this.colIncidentType.Visible = true;
            this.colIncidentType.VisibleIndex = 4;
            // 
            // lupIncidentType
            // 
            this.lupIncidentType.AutoHeight = false;
            this.lupIncidentType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupIncidentType.DataSource = this.bsIncidentType;
            this.lupIncidentType.DisplayMember = "Description";
            this.lupIncidentType.Name = "lupIncidentType";
            this.lupIncidentType.NullText = "";
            this.lupIncidentType.ValueMember = "ID";
            // 
            // bsIncidentType
            // 
            this.bsIncidentType.DataSource = typeof(NorlaVio.BusinessEntities.IncidentType);
            // 
            // colIncidentDateTime
            // 
            this.colIncidentDateTime.FieldName = "IncidentDateTime";
            this.colIncidentDateTime.Name = "colIncidentDateTime";
            this.colIncidentDateTime.Visible = true;
            this.colIncidentDateTime.VisibleIndex = 6;
            // 
            // colIncidentLocation
            // 
            this.colIncidentLocation.FieldName = "IncidentLocation";
            this.colIncidentLocation.Name = "colIncidentLocation";
            this.colIncidentLocation.Visible = true;
            this.colIncidentLocation.VisibleIndex = 7;
            // 
            // colIncidentStatus
            // 
            this.colIncidentStatus.ColumnEdit = this.lupIncidentStatus;
            this.colIncidentStatus.FieldName = "IncidentStatus";
            this.colIncidentStatus.Name = "colIncidentStatus";
            this.colIncidentStatus.Visible = true;
            this.colIncidentStatus.VisibleIndex = 3;
            this.colIncidentStatus.Width = 94;
            // 
            // lupIncidentStatus
            // 
            this.lupIncidentStatus.AutoHeight = false;
            this.lupIncidentStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupIncidentStatus.DataSource = this.bsIncidentStatus;
            this.lupIncidentStatus.DisplayMember = "Description";
            this.lupIncidentStatus.Name = "lupIncidentStatus";
            this.lupIncidentStatus.NullText = "";
            this.lupIncidentStatus.ValueMember = "ID";
            // 
            // bsIncidentStatus
            // 
            this.bsIncidentStatus.DataSource = typeof(NorlaVio.BusinessEntities.IncidentStatus);
            // 
            // colIncidentCategory
            // 
            this.colIncidentCategory.ColumnEdit = this.lupIncidentCategory;
            this.colIncidentCategory.FieldName = "IncidentCategory";
            this.colIncidentCategory.Name = "colIncidentCategory";
            this.colIncidentCategory.Visible = true;
            this.colIncidentCategory.VisibleIndex = 5;
            // 
            // lupIncidentCategory
            // 
            this.lupIncidentCategory.AutoHeight = false;
            this.lupIncidentCategory.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupIncidentCategory.DataSource = this.bsIncidentCategory;
            this.lupIncidentCategory.DisplayMember = "Description";
            this.lupIncidentCategory.Name = "lupIncidentCategory";
            this.lupIncidentCategory.NullText = "";
            this.lupIncidentCategory.ValueMember = "ID";
            // 
            // bsIncidentCategory
            // 
            this.bsIncidentCategory.DataSource = typeof(NorlaVio.BusinessEntities.IncidentCategory);
            // 
            // colPersonReportingIncident
            // 
            this.colPersonReportingIncident.ColumnEdit = this.lupIncidentPeople;
            this.colPersonReportingIncident.FieldName = "PersonReportingIncident";
            this.colPersonReportingIncident.Name = "colPersonReportingIncident";
            this.colPersonReportingIncident.Visible = true;
            this.colPersonReportingIncident.VisibleIndex = 12;
            // 
            // lupIncidentPeople
            // 
            this.lupIncidentPeople.AutoHeight = false;
            this.lupIncidentPeople.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupIncidentPeople.DataSource = this.bsEmployee;
            this.lupIncidentPeople.DisplayMember = "AKA";
            this.lupIncidentPeople.DropDownRows = 20;
            this.lupIncidentPeople.Name = "lupIncidentPeople";
            this.lupIncidentPeople.NullText = "";
            this.lupIncidentPeople.ValueMember = "ID";
            // 
            // colSupervisor
            // 
            this.colSupervisor.ColumnEdit = this.lupIncidentPeople;
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.Visible = true;
            this.colSupervisor.VisibleIndex = 13;
            // 
            // colIncidentReviewed
            // 
            this.colIncidentReviewed.FieldName = "IncidentReviewed";
            this.colIncidentReviewed.Name = "colIncidentReviewed";
            this.colIncidentReviewed.Visible = true;
            this.colIncidentReviewed.VisibleIndex = 14;
            // 
            // colShift
            // 
            this.colShift.Caption = "Shift";
            this.colShift.ColumnEdit = this.lupShift;
            this.colShift.FieldName = "Shift";
            this.colShift.Name = "colShift";
            // 
            // lupShift
            // 
            this.lupShift.AutoHeight = false;
            this.lupShift.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupShift.DataSource = this.bsShifts;
            this.lupShift.DisplayMember = "ShiftName";
            this.lupShift.Name = "lupShift";
            this.lupShift.NullText = "";
            this.lupShift.ValueMember = "ID";
            // 
            // bsShifts
            // 
            this.bsShifts.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // colClientID
            // 
            this.colClientID.ColumnEdit = this.lupCustomer;
            this.colClientID.FieldName = "ClientID";
            this.colClientID.Name = "colClientID";
            // 
            // lupCustomer
            // 
            this.lupCustomer.AutoHeight = false;
            this.lupCustomer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCustomer.Name = "lupCustomer";
            this.lupCustomer.NullText = "";
            // 
            // colAssetID1
            // 
            this.colAssetID1.Caption = "Asset";
            this.colAssetID1.ColumnEdit = this.lupAsset;
            this.colAssetID1.FieldName = "AssetID";
            this.colAssetID1.Name = "colAssetID1";
            this.colAssetID1.Visible = true;
            this.colAssetID1.VisibleIndex = 15;
            this.colAssetID1.Width = 150;
            // 
            // lupAsset
            // 
            this.lupAsset.AutoHeight = false;
            this.lupAsset.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAsset.DataSource = this.bsEquipment;
            this.lupAsset.DisplayMember = "Descrip";
            this.lupAsset.Name = "lupAsset";
            this.lupAsset.NullText = "";
            this.lupAsset.ValueMember = "ID";
            // 
            // colDepartmentID
            // 
            this.colDepartmentID.Caption = "Department";
            this.colDepartmentID.ColumnEdit = this.lupDepartment;
            this.colDepartmentID.FieldName = "DepartmentID";
            this.colDepartmentID.Name = "colDepartmentID";
            this.colDepartmentID.Visible = true;
            this.colDepartmentID.VisibleIndex = 16;
            // 
            // lupDepartment
            // 
            this.lupDepartment.AutoHeight = false;
            this.lupDepartment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepartment.DataSource = this.bsDepartments;
            this.lupDepartment.DisplayMember = "Name";
            this.lupDepartment.Name = "lupDepartment";
            this.lupDepartment.NullText = "";
            this.lupDepartment.ValueMember = "ID";
            // 
            // colLocationID1
            // 
            this.colLocationID1.Caption = "Location";
            this.colLocationID1.ColumnEdit = this.luplocations;
            this.colLocationID1.FieldName = "LocationID";
            this.colLocationID1.Name = "colLocationID1";
            // 
            // luplocations
            // 
            this.luplocations.AutoHeight = false;
            this.luplocations.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.luplocations.Name = "luplocations";
            // 
            // colCrewID1
            // 
            this.colCrewID1.Caption = "Crew";
            this.colCrewID1.ColumnEdit = this.lupCrew;
            this.colCrewID1.FieldName = "CrewID";
            this.colCrewID1.Name = "colCrewID1";
            this.colCrewID1.Visible = true;
            this.colCrewID1.VisibleIndex = 17;
            // 
            // lupCrew
            // 
            this.lupCrew.AutoHeight = false;
            this.lupCrew.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCrew.DataSource = this.bsCrews;
            this.lupCrew.DisplayMember = "Name";
            this.lupCrew.Name = "lupCrew";
            this.lupCrew.NullText = "";
            this.lupCrew.ValueMember = "ID";
            // 
            // colInjuryDescription
            // 
            this.colInjuryDescription.FieldName = "InjuryDescription";
            this.colInjuryDescription.Name = "colInjuryDescription";
            this.colInjuryDescription.Visible = true;
            this.colInjuryDescription.VisibleIndex = 8;
            this.colInjuryDescription.Width = 154;
            // 
            // colInjuryType
            // 
            this.colInjuryType.ColumnEdit = this.lupInjuryType;
            this.colInjuryType.FieldName = "InjuryType";
            this.colInjuryType.Name = "colInjuryType";
            this.colInjuryType.Visible = true;
            this.colInjuryType.VisibleIndex = 10;
            // 
            // lupInjuryType
            // 
            this.lupInjuryType.AutoHeight = false;
            this.lupInjuryType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupInjuryType.DataSource = this.bsInjuryType;
            this.lupInjuryType.DisplayMember = "Description";
            this.lupInjuryType.Name = "lupInjuryType";
            this.lupInjuryType.NullText = "";
            this.lupInjuryType.ValueMember = "ID";
            // 
            // bsInjuryType
            // 
            this.bsInjuryType.DataSource = typeof(NorlaVio.BusinessEntities.InjuryType);
            // 
            // colInjuryResponse
            // 
            this.colInjuryResponse.ColumnEdit = this.lupInjuryResponse;
            this.colInjuryResponse.FieldName = "InjuryResponse";
            this.colInjuryResponse.Name = "colInjuryResponse";
            this.colInjuryResponse.Visible = true;
            this.colInjuryResponse.VisibleIndex = 9;
            // 
            // lupInjuryResponse
            // 
            this.lupInjuryResponse.AutoHeight = false;
            this.lupInjuryResponse.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupInjuryResponse.DataSource = this.bsInjuryResponse;
            this.lupInjuryResponse.DisplayMember = "Description";
            this.lupInjuryResponse.Name = "lupInjuryResponse";
            this.lupInjuryResponse.NullText = "";
            this.lupInjuryResponse.ValueMember = "ID";
            // 
            // bsInjuryResponse
            // 
            this.bsInjuryResponse.DataSource = typeof(NorlaVio.BusinessEntities.InjuryResponse);
            // 
            // colInjuryNature
            // 
            this.colInjuryNature.FieldName = "InjuryNature";
            this.colInjuryNature.Name = "colInjuryNature";
            // 
            // colBodyLocation
            // 
            this.colBodyLocation.FieldName = "BodyLocation";
            this.colBodyLocation.Name = "colBodyLocation";
            this.colBodyLocation.Visible = true;
            this.colBodyLocation.VisibleIndex = 11;
            // 
            // colReportedTo
            // 
            this.colReportedTo.ColumnEdit = this.lupIncidentPeople;
            this.colReportedTo.FieldName = "ReportedTo";
            this.colReportedTo.Name = "colReportedTo";
            this.colReportedTo.Visible = true;
            this.colReportedTo.VisibleIndex = 18;
            // 
            // colWitness
            // 
            this.colWitness.ColumnEdit = this.lupIncidentPeople;
            this.colWitness.FieldName = "Witness";
            this.colWitness.Name = "colWitness";
            this.colWitness.Visible = true;
            this.colWitness.VisibleIndex = 19;
            // 
            // colOtherWitness
            // 
            this.colOtherWitness.FieldName = "OtherWitness";
            this.colOtherWitness.Name = "colOtherWitness";
            this.colOtherWitness.Visible = true;
            this.colOtherWitness.VisibleIndex = 20;
            // 
            // colDrugTest
            // 
            this.colDrugTest.FieldName = "DrugTest";
            this.colDrugTest.Name = "colDrugTest";
            this.colDrugTest.Visible = true;
            this.colDrugTest.VisibleIndex = 21;
            // 
            // colDrugTestResult
            // 
            this.colDrugTestResult.FieldName = "DrugTestResult";
            this.colDrugTestResult.Name = "colDrugTestResult";
            this.colDrugTestResult.Visible = true;
            this.colDrugTestResult.VisibleIndex = 22;
            // 
            // colAlcoholTest
            // 
            this.colAlcoholTest.FieldName = "AlcoholTest";
            this.colAlcoholTest.Name = "colAlcoholTest";
            this.colAlcoholTest.Visible = true;
            this.colAlcoholTest.VisibleIndex = 23;
            // 
            // colAlcoholTestResult
            // 
            this.colAlcoholTestResult.FieldName = "AlcoholTestResult";
            this.colAlcoholTestResult.Name = "colAlcoholTestResult";
            this.colAlcoholTestResult.Visible = true;
            this.colAlcoholTestResult.VisibleIndex = 24;
            // 
            // colFollowUpRequired
            // 
            this.colFollowUpRequired.FieldName = "FollowUpRequired";
            this.colFollowUpRequired.Name = "colFollowUpRequired";
            this.colFollowUpRequired.Visible = true;
            this.colFollowUpRequired.VisibleIndex = 0;
            // 
            // lupJobs
            // 
            this.lupJobs.AutoHeight = false;
            this.lupJobs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobs.DataSource = this.bsJobs;
            this.lupJobs.DisplayMember = "JobNum";
            this.lupJobs.Name = "lupJobs";
            this.lupJobs.ValueMember = "ID";
            // 
            // lupProjs
            // 
            this.lupProjs.AutoHeight = false;
            this.lupProjs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProjs.DataSource = this.bsProjects;
            this.lupProjs.DisplayMember = "ProjectNum";
            this.lupProjs.Name = "lupProjs";
            this.lupProjs.ValueMember = "ID";
            // 
            // lupDocuments
            // 
            this.lupDocuments.AutoHeight = false;
            this.lupDocuments.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocuments.DataSource = this.bsDocType;
            this.lupDocuments.DisplayMember = "Description";
            this.lupDocuments.Name = "lupDocuments";
            this.lupDocuments.ValueMember = "ID";
            // 
            // bsDocType
            // 
            this.bsDocType.DataSource = typeof(NorlaVio.BusinessEntities.DocType);
            // 
            // lupDocCats
            // 
            this.lupDocCats.AutoHeight = false;
            this.lupDocCats.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocCats.DataSource = this.bsDocCategory;
            this.lupDocCats.DisplayMember = "Description";
            this.lupDocCats.Name = "lupDocCats";
            this.lupDocCats.ValueMember = "ID";
            // 
            // bsDocCategory
            // 
            this.bsDocCategory.DataSource = typeof(NorlaVio.BusinessEntities.DocCategory);
            // 
            // xtabDocs
            // 
            this.xtabDocs.Controls.Add(this.xdg);
            this.xtabDocs.Name = "xtabDocs";
            this.xtabDocs.Size = new System.Drawing.Size(1025, 311);
            this.xtabDocs.Text = "Documents";
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsDocs;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 0);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.v;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupDocJob,
            this.lupProject,
            this.lupDocType,
            this.lupDocCategory});
            this.xdg.Size = new System.Drawing.Size(1025, 311);
            this.xdg.TabIndex = 0;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // gvw
            // 
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colDocTitle,
            this.colDocType,
            this.colDocCategory,
            this.colFileType,
            this.colJobID1,
            this.colProjectID,
            this.colDocumentID});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colFileType
            // 
            this.colFileType.FieldName = "FileType";
            this.colFileType.Name = "colFileType";
            this.colFileType.Visible = true;
            this.colFileType.VisibleIndex = 0;
            // 
            // colDocTitle
            // 
            this.colDocTitle.FieldName = "DocTitle";
            this.colDocTitle.Name = "colDocTitle";
            this.colDocTitle.Visible = true;
            this.colDocTitle.VisibleIndex = 1;
            // 
            // colDocType
            // 
            this.colDocType.ColumnEdit = this.lupDocType;
            this.colDocType.FieldName = "DocType";
            this.colDocType.Name = "colDocType";
            this.colDocType.Visible = true;
            this.colDocType.VisibleIndex = 2;
            // 
            // lupDocType
            // 
            this.lupDocType.AutoHeight = false;
            this.lupDocType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocType.DataSource = this.bsDocType;
            this.lupDocType.DisplayMember = "Description";
            this.lupDocType.Name = "lupDocType";
            this.lupDocType.ValueMember = "ID";
            // 
            // colDocCategory
            // 
            this.colDocCategory.ColumnEdit = this.lupDocCategory;
            this.colDocCategory.FieldName = "DocCategory";
            this.colDocCategory.Name = "colDocCategory";
            this.colDocCategory.Visible = true;
            this.colDocCategory.VisibleIndex = 3;
            // 
            // lupDocCategory
            // 
            this.lupDocCategory.AutoHeight = false;
            this.lupDocCategory.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocCategory.DataSource = this.bsDocCategory;
            this.lupDocCategory.DisplayMember = "Description";
            this.lupDocCategory.Name = "lupDocCategory";
            this.lupDocCategory.ValueMember = "ID";
            // 
            // colJobID1
            // 
            this.colJobID1.Caption = "Job";
            this.colJobID1.ColumnEdit = this.lupDocJob;
            this.colJobID1.FieldName = "JobID";
            this.colJobID1.Name = "colJobID1";
            this.colJobID1.Visible = true;
            this.colJobID1.VisibleIndex = 4;
            // 
            // lupDocJob
            // 
            this.lupDocJob.AutoHeight = false;
            this.lupDocJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocJob.DataSource = this.bsJobs;
            this.lupDocJob.DisplayMember = "JobNum";
            this.lupDocJob.Name = "lupDocJob";
            this.lupDocJob.ValueMember = "ID";
            // 
            // colProjectID
            // 
            this.colProjectID.Caption = "Project";
            this.colProjectID.ColumnEdit = this.lupProject;
            this.colProjectID.FieldName = "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Visible = true;
            this.colProjectID.VisibleIndex = 5;
            // 
            // lupProject
            // 
            this.lupProject.AutoHeight = false;
            this.lupProject.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProject.DataSource = this.bsProjects;
            this.lupProject.DisplayMember = "ProjectNum";
            this.lupProject.Name = "lupProject";
            this.lupProject.ValueMember = "ID";
            // 
            // colDocumentID
            // 
            this.colDocumentID.Caption = "ID";
            this.colDocumentID.FieldName = "ID";
            this.colDocumentID.Name = "colDocumentID";
            // 
            // xtabRosters
            // 
            this.xtabRosters.Controls.Add(this.xdgRosters);
            this.xtabRosters.Name = "xtabRosters";
            this.xtabRosters.Size = new System.Drawing.Size(1025, 311);
            this.xtabRosters.Text = "Rosters";
            // 
            // xdgRosters
            // 
            this.xdgRosters.DataSource = this.bsRosters;
            this.xdgRosters.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgRosters.Location = new System.Drawing.Point(0, 0);
            this.xdgRosters.MainView = this.gvwRosters;
            this.xdgRosters.MenuManager = this.v;
            this.xdgRosters.Name = "xdgRosters";
            this.xdgRosters.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupCrews,
            this.lupShifts});
            this.xdgRosters.Size = new System.Drawing.Size(1025, 311);
            this.xdgRosters.TabIndex = 0;
            this.xdgRosters.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwRosters});
            // 
            // bsRosters
            // 
            this.bsRosters.DataSource = typeof(NorlaVio.BusinessEntities.Roster);
            // 
            // gvwRosters
            // 
            this.gvwRosters.ColumnPanelRowHeight = 35;
            this.gvwRosters.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colRosterName,
            this.colRosterDate,
            this.colShiftID,
            this.colCrewID,
            this.colStartTime,
            this.colEndTime});
            this.gvwRosters.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            this.gvwRosters.GridControl = this.xdgRosters;
            this.gvwRosters.GroupFormat = "[#image]{1} {2}";
            this.gvwRosters.Name = "gvwRosters";
            this.gvwRosters.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwRosters.OptionsBehavior.Editable = false;
            this.gvwRosters.OptionsFilter.UseNewCustomFilterDialog = true;
            this.gvwRosters.OptionsLayout.StoreAllOptions = true;
            this.gvwRosters.OptionsView.ColumnAutoWidth = false;
            this.gvwRosters.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwRosters.OptionsView.EnableAppearanceOddRow = true;
            // 
            // colID1
            // 
            this.colID1.FieldName = "ID";
            this.colID1.Name = "colID1";
            // 
            // colRosterName
            // 
            this.colRosterName.FieldName = "RosterName";
            this.colRosterName.Name = "colRosterName";
            this.colRosterName.Visible = true;
            this.colRosterName.VisibleIndex = 1;
            this.colRosterName.Width = 150;
            // 
            // colRosterDate
            // 
            this.colRosterDate.FieldName = "RosterDate";
            this.colRosterDate.Name = "colRosterDate";
            this.colRosterDate.Visible = true;
            this.colRosterDate.VisibleIndex = 0;
            this.colRosterDate.Width = 85;
            // 
            // colShiftID
            // 
            this.colShiftID.Caption = "Shift";
            this.colShiftID.ColumnEdit = this.lupShifts;
            this.colShiftID.FieldName = "ShiftID";
            this.colShiftID.Name = "colShiftID";
            this.colShiftID.Visible = true;
            this.colShiftID.VisibleIndex = 2;
            this.colShiftID.Width = 92;
            // 
            // lupShifts
            // 
            this.lupShifts.AutoHeight = false;
            this.lupShifts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupShifts.DataSource = this.bsShifts;
            this.lupShifts.DisplayMember = "ShiftName";
            this.lupShifts.DropDownRows = 10;
            this.lupShifts.Name = "lupShifts";
            this.lupShifts.NullText = "";
            this.lupShifts.ValueMember = "ID";
            // 
            // colCrewID
            // 
            this.colCrewID.Caption = "Crew";
            this.colCrewID.ColumnEdit = this.lupCrews;
            this.colCrewID.FieldName = "CrewID";
            this.colCrewID.Name = "colCrewID";
            this.colCrewID.Visible = true;
            this.colCrewID.VisibleIndex = 3;
            this.colCrewID.Width = 123;
            // 
            // lupCrews
            // 
            this.lupCrews.AutoHeight = false;
            this.lupCrews.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCrews.DataSource = this.bsCrews;
            this.lupCrews.DisplayMember = "Name";
            this.lupCrews.DropDownRows = 10;
            this.lupCrews.Name = "lupCrews";
            this.lupCrews.NullText = "";
            this.lupCrews.ValueMember = "ID";
            // 
            // colStartTime
            // 
            this.colStartTime.FieldName = "StartTime";
            this.colStartTime.Name = "colStartTime";
            this.colStartTime.Visible = true;
            this.colStartTime.VisibleIndex = 4;
            this.colStartTime.Width = 69;
            // 
            // colEndTime
            // 
            this.colEndTime.FieldName = "EndTime";
            this.colEndTime.Name = "colEndTime";
            this.colEndTime.Visible = true;
            this.colEndTime.VisibleIndex = 5;
            this.colEndTime.Width = 74;
            // 
            // xtabNotifications
            // 
            this.xtabNotifications.Controls.Add(this.xdgNotifications);
            this.xtabNotifications.Name = "xtabNotifications";
            this.xtabNotifications.Size = new System.Drawing.Size(1025, 311);
            this.xtabNotifications.Text = "Notifications";
            // 
            // xdgNotifications
            // 
            this.xdgNotifications.DataSource = this.bsNotifications;
            this.xdgNotifications.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgNotifications.Location = new System.Drawing.Point(0, 0);
            this.xdgNotifications.MainView = this.gvwNotifications;
            this.xdgNotifications.MenuManager = this.v;
            this.xdgNotifications.Name = "xdgNotifications";
            this.xdgNotifications.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit3,
            this.repositoryItemLookUpEdit4,
            this.repositoryItemLookUpEdit1,
            this.repositoryItemLookUpEdit2});
            this.xdgNotifications.Size = new System.Drawing.Size(1025, 311);
            this.xdgNotifications.TabIndex = 1;
            this.xdgNotifications.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwNotifications});
            // 
            // bsNotifications
            // 
            this.bsNotifications.DataSource = typeof(NorlaVio.BusinessEntities.Notification);
            // 
            // gvwNotifications
            // 
            this.gvwNotifications.ColumnPanelRowHeight = 35;
            this.gvwNotifications.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID3,
            this.colNotificationType,
            this.colNotificationReference,
            this.colNotificationTo,
            this.colNotificationAddress,
            this.colNotificationDateTime,
            this.colMessage});
            this.gvwNotifications.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            this.gvwNotifications.GridControl = this.xdgNotifications;
            this.gvwNotifications.GroupFormat = "[#image]{1} {2}";
            this.gvwNotifications.Name = "gvwNotifications";
            this.gvwNotifications.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwNotifications.OptionsBehavior.Editable = false;
            this.gvwNotifications.OptionsFilter.UseNewCustomFilterDialog = true;
            this.gvwNotifications.OptionsLayout.StoreAllOptions = true;
            this.gvwNotifications.OptionsView.ColumnAutoWidth = false;
            this.gvwNotifications.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwNotifications.OptionsView.EnableAppearanceOddRow = true;
            this.gvwNotifications.DoubleClick += new System.EventHandler(this.gvwNotifications_DoubleClick);
            // 
            // colID3
            // 
            this.colID3.FieldName = "ID";
            this.colID3.Name = "colID3";
            // 
            // colNotificationType
            // 
            this.colNotificationType.Caption = "Type";
            this.colNotificationType.FieldName = "NotificationType";
            this.colNotificationType.Name = "colNotificationType";
            this.colNotificationType.Visible = true;
            this.colNotificationType.VisibleIndex = 0;
            // 
            // colNotificationReference
            // 
            this.colNotificationReference.Caption = "Reference";
            this.colNotificationReference.FieldName = "NotificationReference";
            this.colNotificationReference.Name = "colNotificationReference";
            this.colNotificationReference.Visible = true;
            this.colNotificationReference.VisibleIndex = 4;
            this.colNotificationReference.Width = 119;
            // 
            // colNotificationTo
            // 
            this.colNotificationTo.Caption = "To";
            this.colNotificationTo.FieldName = "NotificationTo";
            this.colNotificationTo.Name = "colNotificationTo";
            this.colNotificationTo.Visible = true;
            this.colNotificationTo.VisibleIndex = 2;
            this.colNotificationTo.Width = 151;
            // 
            // colNotificationAddress
            // 
            this.colNotificationAddress.Caption = "Address";
            this.colNotificationAddress.FieldName = "NotificationAddress";
            this.colNotificationAddress.Name = "colNotificationAddress";
            this.colNotificationAddress.Visible = true;
            this.colNotificationAddress.VisibleIndex = 3;
            this.colNotificationAddress.Width = 151;
            // 
            // colNotificationDateTime
            // 
            this.colNotificationDateTime.Caption = "Date/Time";
            this.colNotificationDateTime.DisplayFormat.FormatString = "d";
            this.colNotificationDateTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colNotificationDateTime.FieldName = "NotificationDateTime";
            this.colNotificationDateTime.Name = "colNotificationDateTime";
            this.colNotificationDateTime.Visible = true;
            this.colNotificationDateTime.VisibleIndex = 1;
            this.colNotificationDateTime.Width = 92;
            // 
            // colMessage
            // 
            this.colMessage.FieldName = "Message";
            this.colMessage.Name = "colMessage";
            // 
            // repositoryItemLookUpEdit3
            // 
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit3.DataSource = this.bsJobs;
            this.repositoryItemLookUpEdit3.DisplayMember = "JobNum";
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            this.repositoryItemLookUpEdit3.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit4
            // 
            this.repositoryItemLookUpEdit4.AutoHeight = false;
            this.repositoryItemLookUpEdit4.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit4.DataSource = this.bsProjects;
            this.repositoryItemLookUpEdit4.DisplayMember = "ProjectNum";
            this.repositoryItemLookUpEdit4.Name = "repositoryItemLookUpEdit4";
            this.repositoryItemLookUpEdit4.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit1
            // 
            this.repositoryItemLookUpEdit1.AutoHeight = false;
            this.repositoryItemLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit1.DataSource = this.bsDocType;
            this.repositoryItemLookUpEdit1.DisplayMember = "Description";
            this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
            this.repositoryItemLookUpEdit1.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit2
            // 
            this.repositoryItemLookUpEdit2.AutoHeight = false;
            this.repositoryItemLookUpEdit2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit2.DataSource = this.bsDocCategory;
            this.repositoryItemLookUpEdit2.DisplayMember = "Description";
            this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
            this.repositoryItemLookUpEdit2.ValueMember = "ID";
            // 
            // xtabBenefits
            // 
            this.xtabBenefits.Controls.Add(this.txtOtherBenefit);
            this.xtabBenefits.Controls.Add(this.grpAccomodation);
            this.xtabBenefits.Controls.Add(this.grpMV);
            this.xtabBenefits.Controls.Add(this.chkCleaner);
            this.xtabBenefits.Controls.Add(this.chkOther);
            this.xtabBenefits.Controls.Add(this.chkGardener);
            this.xtabBenefits.Controls.Add(this.chkLaptop);
            this.xtabBenefits.Controls.Add(this.chkMobile);
            this.xtabBenefits.Controls.Add(this.chkRent);
            this.xtabBenefits.Controls.Add(this.chkCarHire);
            this.xtabBenefits.Controls.Add(this.chkFuelCard);
            this.xtabBenefits.Controls.Add(this.chkWater);
            this.xtabBenefits.Controls.Add(this.chkElectricity);
            this.xtabBenefits.Controls.Add(this.spinCleanerRate);
            this.xtabBenefits.Controls.Add(this.spinEdit1);
            this.xtabBenefits.Controls.Add(this.spinOther);
            this.xtabBenefits.Controls.Add(this.spinLaptop);
            this.xtabBenefits.Controls.Add(this.spinMobile);
            this.xtabBenefits.Controls.Add(this.spinRentRate);
            this.xtabBenefits.Controls.Add(this.spinHireCarRate);
            this.xtabBenefits.Controls.Add(this.spinFuelCardRate);
            this.xtabBenefits.Controls.Add(this.spinWaterRate);
            this.xtabBenefits.Controls.Add(this.spinElectricRate);
            this.xtabBenefits.Name = "xtabBenefits";
            this.xtabBenefits.PageVisible = false;
            this.xtabBenefits.Size = new System.Drawing.Size(1025, 311);
            this.xtabBenefits.Text = "Benefits";
            // 
            // txtOtherBenefit
            // 
            this.txtOtherBenefit.Location = new System.Drawing.Point(534, 146);
            this.txtOtherBenefit.MenuManager = this.v;
            this.txtOtherBenefit.Name = "txtOtherBenefit";
            this.txtOtherBenefit.Size = new System.Drawing.Size(184, 20);
            this.txtOtherBenefit.TabIndex = 12;
            // 
            // grpAccomodation
            // 
            this.grpAccomodation.Controls.Add(this.radioGroup1);
            this.grpAccomodation.Controls.Add(this.spinAccomodationRate);
            this.grpAccomodation.Enabled = false;
            this.grpAccomodation.Location = new System.Drawing.Point(11, 18);
            this.grpAccomodation.Name = "grpAccomodation";
            this.grpAccomodation.Size = new System.Drawing.Size(145, 155);
            this.grpAccomodation.TabIndex = 0;
            this.grpAccomodation.Text = "Accomodation";
            // 
            // radioGroup1
            // 
            this.radioGroup1.Location = new System.Drawing.Point(8, 29);
            this.radioGroup1.MenuManager = this.v;
            this.radioGroup1.Name = "radioGroup1";
            this.radioGroup1.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(1)), "SELNETOR Accomodation"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(2)), "Own Accomodation"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(3)), "Not Eligible")});
            this.radioGroup1.Size = new System.Drawing.Size(129, 96);
            this.radioGroup1.TabIndex = 0;
            // 
            // spinAccomodationRate
            // 
            this.spinAccomodationRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinAccomodationRate.Location = new System.Drawing.Point(22, 130);
            this.spinAccomodationRate.MenuManager = this.v;
            this.spinAccomodationRate.Name = "spinAccomodationRate";
            this.spinAccomodationRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinAccomodationRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinAccomodationRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinAccomodationRate.Properties.ReadOnly = true;
            this.spinAccomodationRate.Size = new System.Drawing.Size(100, 20);
            this.spinAccomodationRate.TabIndex = 1;
            // 
            // grpMV
            // 
            this.grpMV.Controls.Add(this.radioGroup2);
            this.grpMV.Enabled = false;
            this.grpMV.Location = new System.Drawing.Point(165, 18);
            this.grpMV.Name = "grpMV";
            this.grpMV.Size = new System.Drawing.Size(168, 155);
            this.grpMV.TabIndex = 1;
            this.grpMV.Text = "Motor Vehicle";
            // 
            // radioGroup2
            // 
            this.radioGroup2.Location = new System.Drawing.Point(6, 26);
            this.radioGroup2.Name = "radioGroup2";
            this.radioGroup2.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(1)), "Unrestricted Private Use"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(2)), "Limited Private Use"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(((short)(3)), "Limited Use")});
            this.radioGroup2.Size = new System.Drawing.Size(157, 96);
            this.radioGroup2.TabIndex = 0;
            // 
            // chkCleaner
            // 
            this.chkCleaner.Location = new System.Drawing.Point(350, 94);
            this.chkCleaner.Name = "chkCleaner";
            this.chkCleaner.Properties.Caption = "Cleaner";
            this.chkCleaner.Properties.ReadOnly = true;
            this.chkCleaner.Size = new System.Drawing.Size(75, 18);
            this.chkCleaner.TabIndex = 13;
            // 
            // chkOther
            // 
            this.chkOther.Location = new System.Drawing.Point(350, 147);
            this.chkOther.Name = "chkOther";
            this.chkOther.Properties.Caption = "Other";
            this.chkOther.Properties.ReadOnly = true;
            this.chkOther.Size = new System.Drawing.Size(75, 18);
            this.chkOther.TabIndex = 19;
            // 
            // chkGardener
            // 
            this.chkGardener.Location = new System.Drawing.Point(350, 121);
            this.chkGardener.Name = "chkGardener";
            this.chkGardener.Properties.Caption = "Gardener";
            this.chkGardener.Properties.ReadOnly = true;
            this.chkGardener.Size = new System.Drawing.Size(75, 18);
            this.chkGardener.TabIndex = 19;
            // 
            // chkLaptop
            // 
            this.chkLaptop.Location = new System.Drawing.Point(550, 95);
            this.chkLaptop.Name = "chkLaptop";
            this.chkLaptop.Properties.Caption = "Laptop";
            this.chkLaptop.Properties.ReadOnly = true;
            this.chkLaptop.Size = new System.Drawing.Size(75, 18);
            this.chkLaptop.TabIndex = 17;
            // 
            // chkMobile
            // 
            this.chkMobile.Location = new System.Drawing.Point(550, 69);
            this.chkMobile.Name = "chkMobile";
            this.chkMobile.Properties.Caption = "Mobile";
            this.chkMobile.Properties.ReadOnly = true;
            this.chkMobile.Size = new System.Drawing.Size(75, 18);
            this.chkMobile.TabIndex = 15;
            // 
            // chkRent
            // 
            this.chkRent.Location = new System.Drawing.Point(350, 68);
            this.chkRent.Name = "chkRent";
            this.chkRent.Properties.Caption = "Rent";
            this.chkRent.Properties.ReadOnly = true;
            this.chkRent.Size = new System.Drawing.Size(75, 18);
            this.chkRent.TabIndex = 11;
            // 
            // chkCarHire
            // 
            this.chkCarHire.Location = new System.Drawing.Point(550, 42);
            this.chkCarHire.Name = "chkCarHire";
            this.chkCarHire.Properties.Caption = "Car Hire";
            this.chkCarHire.Properties.ReadOnly = true;
            this.chkCarHire.Size = new System.Drawing.Size(75, 18);
            this.chkCarHire.TabIndex = 9;
            // 
            // chkFuelCard
            // 
            this.chkFuelCard.Location = new System.Drawing.Point(550, 16);
            this.chkFuelCard.Name = "chkFuelCard";
            this.chkFuelCard.Properties.Caption = "Fuel Card";
            this.chkFuelCard.Properties.ReadOnly = true;
            this.chkFuelCard.Size = new System.Drawing.Size(75, 18);
            this.chkFuelCard.TabIndex = 7;
            // 
            // chkWater
            // 
            this.chkWater.Location = new System.Drawing.Point(350, 42);
            this.chkWater.Name = "chkWater";
            this.chkWater.Properties.Caption = "Water";
            this.chkWater.Properties.ReadOnly = true;
            this.chkWater.Size = new System.Drawing.Size(75, 18);
            this.chkWater.TabIndex = 5;
            // 
            // chkElectricity
            // 
            this.chkElectricity.Location = new System.Drawing.Point(350, 16);
            this.chkElectricity.MenuManager = this.v;
            this.chkElectricity.Name = "chkElectricity";
            this.chkElectricity.Properties.Caption = "Electricity";
            this.chkElectricity.Properties.ReadOnly = true;
            this.chkElectricity.Size = new System.Drawing.Size(75, 18);
            this.chkElectricity.TabIndex = 3;
            // 
            // spinOther
            // 
            this.spinOther.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinOther.Location = new System.Drawing.Point(432, 146);
            this.spinOther.MenuManager = this.v;
            this.spinOther.Name = "spinOther";
            this.spinOther.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinOther.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinOther.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinOther.Properties.ReadOnly = true;
            this.spinOther.Size = new System.Drawing.Size(100, 20);
            this.spinOther.TabIndex = 15;
            // 
            // spinLaptop
            // 
            this.spinLaptop.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLaptop.Location = new System.Drawing.Point(632, 94);
            this.spinLaptop.MenuManager = this.v;
            this.spinLaptop.Name = "spinLaptop";
            this.spinLaptop.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLaptop.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinLaptop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinLaptop.Properties.ReadOnly = true;
            this.spinLaptop.Size = new System.Drawing.Size(100, 20);
            this.spinLaptop.TabIndex = 18;
            // 
            // spinMobile
            // 
            this.spinMobile.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMobile.Location = new System.Drawing.Point(632, 68);
            this.spinMobile.MenuManager = this.v;
            this.spinMobile.Name = "spinMobile";
            this.spinMobile.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMobile.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinMobile.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinMobile.Properties.ReadOnly = true;
            this.spinMobile.Size = new System.Drawing.Size(100, 20);
            this.spinMobile.TabIndex = 16;
            // 
            // spinRentRate
            // 
            this.spinRentRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinRentRate.Location = new System.Drawing.Point(432, 68);
            this.spinRentRate.MenuManager = this.v;
            this.spinRentRate.Name = "spinRentRate";
            this.spinRentRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRentRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinRentRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinRentRate.Properties.ReadOnly = true;
            this.spinRentRate.Size = new System.Drawing.Size(100, 20);
            this.spinRentRate.TabIndex = 12;
            // 
            // spinHireCarRate
            // 
            this.spinHireCarRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinHireCarRate.Location = new System.Drawing.Point(632, 42);
            this.spinHireCarRate.MenuManager = this.v;
            this.spinHireCarRate.Name = "spinHireCarRate";
            this.spinHireCarRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinHireCarRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinHireCarRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinHireCarRate.Properties.ReadOnly = true;
            this.spinHireCarRate.Size = new System.Drawing.Size(100, 20);
            this.spinHireCarRate.TabIndex = 10;
            // 
            // spinFuelCardRate
            // 
            this.spinFuelCardRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinFuelCardRate.Location = new System.Drawing.Point(632, 16);
            this.spinFuelCardRate.MenuManager = this.v;
            this.spinFuelCardRate.Name = "spinFuelCardRate";
            this.spinFuelCardRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinFuelCardRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinFuelCardRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinFuelCardRate.Properties.ReadOnly = true;
            this.spinFuelCardRate.Size = new System.Drawing.Size(100, 20);
            this.spinFuelCardRate.TabIndex = 8;
            // 
            // spinWaterRate
            // 
            this.spinWaterRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinWaterRate.Location = new System.Drawing.Point(432, 42);
            this.spinWaterRate.MenuManager = this.v;
            this.spinWaterRate.Name = "spinWaterRate";
            this.spinWaterRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinWaterRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinWaterRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinWaterRate.Properties.ReadOnly = true;
            this.spinWaterRate.Size = new System.Drawing.Size(100, 20);
            this.spinWaterRate.TabIndex = 6;
            // 
            // spinElectricRate
            // 
            this.spinElectricRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinElectricRate.Location = new System.Drawing.Point(432, 16);
            this.spinElectricRate.MenuManager = this.v;
            this.spinElectricRate.Name = "spinElectricRate";
            this.spinElectricRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinElectricRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinElectricRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinElectricRate.Properties.ReadOnly = true;
            this.spinElectricRate.Size = new System.Drawing.Size(100, 20);
            this.spinElectricRate.TabIndex = 4;
        }

        #endregion
    }
}
