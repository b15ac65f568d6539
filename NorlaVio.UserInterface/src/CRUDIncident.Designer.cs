namespace NorlaVio.UserInterface
{
    partial class CRUDIncident
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsIncident = new System.Windows.Forms.BindingSource(this.components);
            this.txtIncidentNum = new DevExpress.XtraEditors.TextEdit();
            this.txtIncidentTitle = new DevExpress.XtraEditors.TextEdit();
            this.dteIncidentDate = new DevExpress.XtraEditors.DateEdit();
            this.txtIncidentLocation = new DevExpress.XtraEditors.TextEdit();
            this.dteIncidentReviewed = new DevExpress.XtraEditors.DateEdit();
            this.chkDrugTest = new DevExpress.XtraEditors.CheckEdit();
            this.chkAlcoholTest = new DevExpress.XtraEditors.CheckEdit();
            this.chkFollowUpRequired = new DevExpress.XtraEditors.CheckEdit();
            this.lblIncidentNum = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentTitle = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentType = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentDateTime = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentLocation = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentStatus = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentCategory = new DevExpress.XtraEditors.LabelControl();
            this.lblPersonReportingIncident = new DevExpress.XtraEditors.LabelControl();
            this.lblSupervisor = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentReviewed = new DevExpress.XtraEditors.LabelControl();
            this.lblShift = new DevExpress.XtraEditors.LabelControl();
            this.lblPersonID = new DevExpress.XtraEditors.LabelControl();
            this.lblClientID = new DevExpress.XtraEditors.LabelControl();
            this.lblAssetID = new DevExpress.XtraEditors.LabelControl();
            this.lblDepartmentID = new DevExpress.XtraEditors.LabelControl();
            this.lblLocationID = new DevExpress.XtraEditors.LabelControl();
            this.lblCrewID = new DevExpress.XtraEditors.LabelControl();
            this.lblReportedTo = new DevExpress.XtraEditors.LabelControl();
            this.lblDrugTestResult = new DevExpress.XtraEditors.LabelControl();
            this.lblAlcoholTestResult = new DevExpress.XtraEditors.LabelControl();
            this.xcbIncidentStatus = new DevExpress.XtraEditors.LookUpEdit();
            this.bsIncidentStatus = new System.Windows.Forms.BindingSource(this.components);
            this.xcbIncidentCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.bsIncidentCategories = new System.Windows.Forms.BindingSource(this.components);
            this.xcbShift = new DevExpress.XtraEditors.LookUpEdit();
            this.bsShifts = new System.Windows.Forms.BindingSource(this.components);
            this.xcbPerson = new DevExpress.XtraEditors.LookUpEdit();
            this.bsPeople = new System.Windows.Forms.BindingSource(this.components);
            this.xcbClient = new DevExpress.XtraEditors.LookUpEdit();
            this.bsClients = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAsset = new DevExpress.XtraEditors.LookUpEdit();
            this.bsAssets = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDepartment = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDepartments = new System.Windows.Forms.BindingSource(this.components);
            this.xcbLocation = new DevExpress.XtraEditors.LookUpEdit();
            this.bsLocations = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCrew = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCrews = new System.Windows.Forms.BindingSource(this.components);
            this.xtabAccident = new DevExpress.XtraTab.XtraTabPage();
            this.xcbDamagedAsset = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.lblAssetDamage = new DevExpress.XtraEditors.LabelControl();
            this.lblDamageType = new DevExpress.XtraEditors.LabelControl();
            this.lblDamageResponse = new DevExpress.XtraEditors.LabelControl();
            this.xcbDamageResponse = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDamageResponses = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDamageType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDamageTypes = new System.Windows.Forms.BindingSource(this.components);
            this.memoAssetDamage = new DevExpress.XtraEditors.MemoEdit();
            this.xtabInjury = new DevExpress.XtraTab.XtraTabPage();
            this.xcbInjuredPerson = new DevExpress.XtraEditors.LookUpEdit();
            this.groupControl1 = new DevExpress.XtraEditors.GroupControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.memoIndustryExperience = new DevExpress.XtraEditors.MemoEdit();
            this.memoSiteExperience = new DevExpress.XtraEditors.MemoEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.lblInjuryResponse = new DevExpress.XtraEditors.LabelControl();
            this.xcbInjuryResponse = new DevExpress.XtraEditors.LookUpEdit();
            this.bsInjuryResponses = new System.Windows.Forms.BindingSource(this.components);
            this.lblInjuryDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblInjuryType = new DevExpress.XtraEditors.LabelControl();
            this.lblBodyLocation = new DevExpress.XtraEditors.LabelControl();
            this.memoInjuryDescription = new DevExpress.XtraEditors.MemoEdit();
            this.xcbInjuryType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsInjuryTypes = new System.Windows.Forms.BindingSource(this.components);
            this.txtBodyLocation = new DevExpress.XtraEditors.ButtonEdit();
            this.xtabIncident = new DevExpress.XtraTab.XtraTabControl();
            this.xtabStatements = new DevExpress.XtraTab.XtraTabPage();
            this.xcbWitness = new DevExpress.XtraEditors.LookUpEdit();
            this.txtOtherWitness = new DevExpress.XtraEditors.TextEdit();
            this.lblOtherWitness = new DevExpress.XtraEditors.LabelControl();
            this.lblWitness = new DevExpress.XtraEditors.LabelControl();
            this.lblIncidentComments = new DevExpress.XtraEditors.LabelControl();
            this.memoIncidentComments = new DevExpress.XtraEditors.MemoEdit();
            this.lblWitnessStatement = new DevExpress.XtraEditors.LabelControl();
            this.lblOtherWitnessStatement = new DevExpress.XtraEditors.LabelControl();
            this.memoOtherWitnessStatement = new DevExpress.XtraEditors.MemoEdit();
            this.memoWitnessStatement = new DevExpress.XtraEditors.MemoEdit();
            this.xtabActions = new DevExpress.XtraTab.XtraTabPage();
            this.xcbActionTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCorrectiveActions = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.xcbControlTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSafetyControls = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.spinDrugTestResult = new DevExpress.XtraEditors.ComboBoxEdit();
            this.spinAlcoholTestResult = new DevExpress.XtraEditors.ComboBoxEdit();
            this.xcbIncidentType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsIncidentTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbJob = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.lblJob = new DevExpress.XtraEditors.LabelControl();
            this.xcbProject = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.lblProject = new DevExpress.XtraEditors.LabelControl();
            this.bsInjuryNatures = new System.Windows.Forms.BindingSource(this.components);
            this.xcbReportedBy = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbReportedTo = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbSupervisor = new DevExpress.XtraEditors.LookUpEdit();
            this.timeIncident = new DevExpress.XtraEditors.TimeEdit();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.memoFollowUp = new DevExpress.XtraEditors.MemoEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncident)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentReviewed.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentReviewed.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDrugTest.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAlcoholTest.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFollowUpRequired.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentStatus.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbShift.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPerson.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPeople)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClient.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAsset.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).BeginInit();
            this.xtabAccident.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamagedAsset.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamageResponse.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageResponses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamageType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoAssetDamage.Properties)).BeginInit();
            this.xtabInjury.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuredPerson.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).BeginInit();
            this.groupControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoIndustryExperience.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoSiteExperience.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuryResponse.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryResponses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoInjuryDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuryType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBodyLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabIncident)).BeginInit();
            this.xtabIncident.SuspendLayout();
            this.xtabStatements.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbWitness.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOtherWitness.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoIncidentComments.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoOtherWitnessStatement.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoWitnessStatement.Properties)).BeginInit();
            this.xtabActions.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbActionTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCorrectiveActions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbControlTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyControls)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDrugTestResult.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAlcoholTestResult.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJob.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProject.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryNatures)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReportedBy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReportedTo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeIncident.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoFollowUp.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsIncident
            // 
            this.bsIncident.DataSource = typeof(NorlaVio.BusinessEntities.Incident);
            // 
            // txtIncidentNum
            // 
            this.txtIncidentNum.EditValue = "";
            this.txtIncidentNum.Location = new System.Drawing.Point(110, 45);
            this.txtIncidentNum.Name = "txtIncidentNum";
            this.txtIncidentNum.Properties.ReadOnly = true;
            this.txtIncidentNum.Size = new System.Drawing.Size(100, 20);
            this.txtIncidentNum.TabIndex = 0;
            // 
            // txtIncidentTitle
            // 
            this.txtIncidentTitle.EditValue = "";
            this.txtIncidentTitle.Location = new System.Drawing.Point(110, 84);
            this.txtIncidentTitle.Name = "txtIncidentTitle";
            this.txtIncidentTitle.Properties.ReadOnly = true;
            this.txtIncidentTitle.Size = new System.Drawing.Size(256, 20);
            this.txtIncidentTitle.TabIndex = 3;
            // 
            // dteIncidentDate
            // 
            this.dteIncidentDate.EditValue = null;
            this.dteIncidentDate.Location = new System.Drawing.Point(110, 134);
            this.dteIncidentDate.Name = "dteIncidentDate";
            this.dteIncidentDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteIncidentDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteIncidentDate.Properties.ReadOnly = true;
            this.dteIncidentDate.Size = new System.Drawing.Size(111, 20);
            this.dteIncidentDate.TabIndex = 5;
            // 
            // txtIncidentLocation
            // 
            this.txtIncidentLocation.EditValue = "";
            this.txtIncidentLocation.Location = new System.Drawing.Point(110, 159);
            this.txtIncidentLocation.Name = "txtIncidentLocation";
            this.txtIncidentLocation.Properties.ReadOnly = true;
            this.txtIncidentLocation.Size = new System.Drawing.Size(256, 20);
            this.txtIncidentLocation.TabIndex = 7;
            // 
            // dteIncidentReviewed
            // 
            this.dteIncidentReviewed.EditValue = null;
            this.dteIncidentReviewed.Location = new System.Drawing.Point(548, 45);
            this.dteIncidentReviewed.Name = "dteIncidentReviewed";
            this.dteIncidentReviewed.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteIncidentReviewed.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteIncidentReviewed.Properties.ReadOnly = true;
            this.dteIncidentReviewed.Size = new System.Drawing.Size(125, 20);
            this.dteIncidentReviewed.TabIndex = 2;
            // 
            // chkDrugTest
            // 
            this.chkDrugTest.Location = new System.Drawing.Point(714, 211);
            this.chkDrugTest.Name = "chkDrugTest";
            this.chkDrugTest.Properties.Caption = "Drug Test";
            this.chkDrugTest.Properties.ReadOnly = true;
            this.chkDrugTest.Size = new System.Drawing.Size(100, 19);
            this.chkDrugTest.TabIndex = 20;
            this.chkDrugTest.Visible = false;
            // 
            // chkAlcoholTest
            // 
            this.chkAlcoholTest.Location = new System.Drawing.Point(714, 236);
            this.chkAlcoholTest.Name = "chkAlcoholTest";
            this.chkAlcoholTest.Properties.Caption = "Alcohol Test";
            this.chkAlcoholTest.Properties.ReadOnly = true;
            this.chkAlcoholTest.Size = new System.Drawing.Size(100, 19);
            this.chkAlcoholTest.TabIndex = 22;
            this.chkAlcoholTest.Visible = false;
            // 
            // chkFollowUpRequired
            // 
            this.chkFollowUpRequired.Location = new System.Drawing.Point(230, 46);
            this.chkFollowUpRequired.Name = "chkFollowUpRequired";
            this.chkFollowUpRequired.Properties.Caption = "Follow Up Required";
            this.chkFollowUpRequired.Properties.ReadOnly = true;
            this.chkFollowUpRequired.Size = new System.Drawing.Size(136, 19);
            this.chkFollowUpRequired.TabIndex = 1;
            // 
            // lblIncidentNum
            // 
            this.lblIncidentNum.Location = new System.Drawing.Point(34, 49);
            this.lblIncidentNum.Name = "lblIncidentNum";
            this.lblIncidentNum.Size = new System.Drawing.Size(70, 13);
            this.lblIncidentNum.TabIndex = 2;
            this.lblIncidentNum.Text = "Incident Num: ";
            // 
            // lblIncidentTitle
            // 
            this.lblIncidentTitle.Location = new System.Drawing.Point(35, 87);
            this.lblIncidentTitle.Name = "lblIncidentTitle";
            this.lblIncidentTitle.Size = new System.Drawing.Size(69, 13);
            this.lblIncidentTitle.TabIndex = 3;
            this.lblIncidentTitle.Text = "Incident Title: ";
            // 
            // lblIncidentType
            // 
            this.lblIncidentType.Location = new System.Drawing.Point(31, 112);
            this.lblIncidentType.Name = "lblIncidentType";
            this.lblIncidentType.Size = new System.Drawing.Size(73, 13);
            this.lblIncidentType.TabIndex = 4;
            this.lblIncidentType.Text = "Incident Type: ";
            // 
            // lblIncidentDateTime
            // 
            this.lblIncidentDateTime.Location = new System.Drawing.Point(8, 137);
            this.lblIncidentDateTime.Name = "lblIncidentDateTime";
            this.lblIncidentDateTime.Size = new System.Drawing.Size(98, 13);
            this.lblIncidentDateTime.TabIndex = 5;
            this.lblIncidentDateTime.Text = "Incident Date/Time: ";
            // 
            // lblIncidentLocation
            // 
            this.lblIncidentLocation.Location = new System.Drawing.Point(15, 162);
            this.lblIncidentLocation.Name = "lblIncidentLocation";
            this.lblIncidentLocation.Size = new System.Drawing.Size(89, 13);
            this.lblIncidentLocation.TabIndex = 6;
            this.lblIncidentLocation.Text = "Incident Location: ";
            // 
            // lblIncidentStatus
            // 
            this.lblIncidentStatus.Location = new System.Drawing.Point(24, 187);
            this.lblIncidentStatus.Name = "lblIncidentStatus";
            this.lblIncidentStatus.Size = new System.Drawing.Size(80, 13);
            this.lblIncidentStatus.TabIndex = 7;
            this.lblIncidentStatus.Text = "Incident Status: ";
            // 
            // lblIncidentCategory
            // 
            this.lblIncidentCategory.Location = new System.Drawing.Point(10, 212);
            this.lblIncidentCategory.Name = "lblIncidentCategory";
            this.lblIncidentCategory.Size = new System.Drawing.Size(94, 13);
            this.lblIncidentCategory.TabIndex = 8;
            this.lblIncidentCategory.Text = "Incident Category: ";
            // 
            // lblPersonReportingIncident
            // 
            this.lblPersonReportingIncident.Location = new System.Drawing.Point(733, 84);
            this.lblPersonReportingIncident.Name = "lblPersonReportingIncident";
            this.lblPersonReportingIncident.Size = new System.Drawing.Size(67, 13);
            this.lblPersonReportingIncident.TabIndex = 9;
            this.lblPersonReportingIncident.Text = "Reported By: ";
            // 
            // lblSupervisor
            // 
            this.lblSupervisor.Location = new System.Drawing.Point(742, 134);
            this.lblSupervisor.Name = "lblSupervisor";
            this.lblSupervisor.Size = new System.Drawing.Size(58, 13);
            this.lblSupervisor.TabIndex = 10;
            this.lblSupervisor.Text = "Supervisor: ";
            // 
            // lblIncidentReviewed
            // 
            this.lblIncidentReviewed.Location = new System.Drawing.Point(446, 49);
            this.lblIncidentReviewed.Name = "lblIncidentReviewed";
            this.lblIncidentReviewed.Size = new System.Drawing.Size(96, 13);
            this.lblIncidentReviewed.TabIndex = 11;
            this.lblIncidentReviewed.Text = "Incident Reviewed: ";
            // 
            // lblShift
            // 
            this.lblShift.Location = new System.Drawing.Point(411, 213);
            this.lblShift.Name = "lblShift";
            this.lblShift.Size = new System.Drawing.Size(29, 13);
            this.lblShift.TabIndex = 12;
            this.lblShift.Text = "Shift: ";
            // 
            // lblPersonID
            // 
            this.lblPersonID.Location = new System.Drawing.Point(400, 84);
            this.lblPersonID.Name = "lblPersonID";
            this.lblPersonID.Size = new System.Drawing.Size(40, 13);
            this.lblPersonID.TabIndex = 13;
            this.lblPersonID.Text = "Person: ";
            // 
            // lblClientID
            // 
            this.lblClientID.Location = new System.Drawing.Point(766, 163);
            this.lblClientID.Name = "lblClientID";
            this.lblClientID.Size = new System.Drawing.Size(34, 13);
            this.lblClientID.TabIndex = 14;
            this.lblClientID.Text = "Client: ";
            // 
            // lblAssetID
            // 
            this.lblAssetID.Location = new System.Drawing.Point(406, 112);
            this.lblAssetID.Name = "lblAssetID";
            this.lblAssetID.Size = new System.Drawing.Size(34, 13);
            this.lblAssetID.TabIndex = 15;
            this.lblAssetID.Text = "Asset: ";
            // 
            // lblDepartmentID
            // 
            this.lblDepartmentID.Location = new System.Drawing.Point(376, 137);
            this.lblDepartmentID.Name = "lblDepartmentID";
            this.lblDepartmentID.Size = new System.Drawing.Size(64, 13);
            this.lblDepartmentID.TabIndex = 16;
            this.lblDepartmentID.Text = "Department: ";
            // 
            // lblLocationID
            // 
            this.lblLocationID.Location = new System.Drawing.Point(393, 162);
            this.lblLocationID.Name = "lblLocationID";
            this.lblLocationID.Size = new System.Drawing.Size(47, 13);
            this.lblLocationID.TabIndex = 17;
            this.lblLocationID.Text = "Location: ";
            // 
            // lblCrewID
            // 
            this.lblCrewID.Location = new System.Drawing.Point(408, 187);
            this.lblCrewID.Name = "lblCrewID";
            this.lblCrewID.Size = new System.Drawing.Size(32, 13);
            this.lblCrewID.TabIndex = 18;
            this.lblCrewID.Text = "Crew: ";
            // 
            // lblReportedTo
            // 
            this.lblReportedTo.Location = new System.Drawing.Point(733, 109);
            this.lblReportedTo.Name = "lblReportedTo";
            this.lblReportedTo.Size = new System.Drawing.Size(67, 13);
            this.lblReportedTo.TabIndex = 24;
            this.lblReportedTo.Text = "Reported To: ";
            // 
            // lblDrugTestResult
            // 
            this.lblDrugTestResult.Location = new System.Drawing.Point(829, 214);
            this.lblDrugTestResult.Name = "lblDrugTestResult";
            this.lblDrugTestResult.Size = new System.Drawing.Size(87, 13);
            this.lblDrugTestResult.TabIndex = 30;
            this.lblDrugTestResult.Text = "Drug Test Result: ";
            this.lblDrugTestResult.Visible = false;
            // 
            // lblAlcoholTestResult
            // 
            this.lblAlcoholTestResult.Location = new System.Drawing.Point(818, 240);
            this.lblAlcoholTestResult.Name = "lblAlcoholTestResult";
            this.lblAlcoholTestResult.Size = new System.Drawing.Size(98, 13);
            this.lblAlcoholTestResult.TabIndex = 32;
            this.lblAlcoholTestResult.Text = "Alcohol Test Result: ";
            this.lblAlcoholTestResult.Visible = false;
            // 
            // xcbIncidentStatus
            // 
            this.xcbIncidentStatus.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbIncidentStatus.Location = new System.Drawing.Point(110, 184);
            this.xcbIncidentStatus.Name = "xcbIncidentStatus";
            this.xcbIncidentStatus.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbIncidentStatus.Properties.Appearance.Options.UseFont = true;
            this.xcbIncidentStatus.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbIncidentStatus.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TypeCode", "Type Code", 75, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbIncidentStatus.Properties.DataSource = this.bsIncidentStatus;
            this.xcbIncidentStatus.Properties.DisplayMember = "Description";
            this.xcbIncidentStatus.Properties.NullText = "";
            this.xcbIncidentStatus.Properties.ReadOnly = true;
            this.xcbIncidentStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbIncidentStatus.Properties.ValueMember = "ID";
            this.xcbIncidentStatus.Size = new System.Drawing.Size(256, 20);
            this.xcbIncidentStatus.TabIndex = 8;
            // 
            // bsIncidentStatus
            // 
            this.bsIncidentStatus.DataSource = typeof(NorlaVio.BusinessEntities.IncidentStatus);
            // 
            // xcbIncidentCategory
            // 
            this.xcbIncidentCategory.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbIncidentCategory.Location = new System.Drawing.Point(110, 209);
            this.xcbIncidentCategory.Name = "xcbIncidentCategory";
            this.xcbIncidentCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbIncidentCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbIncidentCategory.Properties.DataSource = this.bsIncidentCategories;
            this.xcbIncidentCategory.Properties.DisplayMember = "Description";
            this.xcbIncidentCategory.Properties.NullText = "";
            this.xcbIncidentCategory.Properties.ReadOnly = true;
            this.xcbIncidentCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbIncidentCategory.Properties.ValueMember = "ID";
            this.xcbIncidentCategory.Size = new System.Drawing.Size(256, 20);
            this.xcbIncidentCategory.TabIndex = 9;
            // 
            // bsIncidentCategories
            // 
            this.bsIncidentCategories.DataSource = typeof(NorlaVio.BusinessEntities.IncidentCategory);
            // 
            // xcbShift
            // 
            this.xcbShift.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbShift.Location = new System.Drawing.Point(446, 210);
            this.xcbShift.Name = "xcbShift";
            this.xcbShift.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbShift.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ShiftName", "Shift Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbShift.Properties.DataSource = this.bsShifts;
            this.xcbShift.Properties.DisplayMember = "ShiftName";
            this.xcbShift.Properties.NullText = "";
            this.xcbShift.Properties.ReadOnly = true;
            this.xcbShift.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbShift.Properties.ValueMember = "ID";
            this.xcbShift.Size = new System.Drawing.Size(227, 20);
            this.xcbShift.TabIndex = 15;
            // 
            // bsShifts
            // 
            this.bsShifts.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // xcbPerson
            // 
            this.xcbPerson.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbPerson.Location = new System.Drawing.Point(446, 81);
            this.xcbPerson.Name = "xcbPerson";
            this.xcbPerson.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbPerson.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbPerson.Properties.DataSource = this.bsPeople;
            this.xcbPerson.Properties.DisplayMember = "AKA";
            this.xcbPerson.Properties.NullText = "";
            this.xcbPerson.Properties.ReadOnly = true;
            this.xcbPerson.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbPerson.Properties.ValueMember = "ID";
            this.xcbPerson.Size = new System.Drawing.Size(227, 20);
            this.xcbPerson.TabIndex = 10;
            this.xcbPerson.EditValueChanged += new System.EventHandler(this.xcbPerson_EditValueChanged);
            // 
            // bsPeople
            // 
            this.bsPeople.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbClient
            // 
            this.xcbClient.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbClient.Location = new System.Drawing.Point(805, 159);
            this.xcbClient.Name = "xcbClient";
            this.xcbClient.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbClient.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbClient.Properties.DataSource = this.bsClients;
            this.xcbClient.Properties.DisplayMember = "MainName";
            this.xcbClient.Properties.NullText = "";
            this.xcbClient.Properties.ReadOnly = true;
            this.xcbClient.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbClient.Properties.ValueMember = "ID";
            this.xcbClient.Size = new System.Drawing.Size(197, 20);
            this.xcbClient.TabIndex = 19;
            // 
            // bsClients
            // 
            this.bsClients.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // xcbAsset
            // 
            this.xcbAsset.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAsset.Location = new System.Drawing.Point(446, 109);
            this.xcbAsset.Name = "xcbAsset";
            this.xcbAsset.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAsset.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LastContact", "Last Contact", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RegoNum", "Rego Num", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbAsset.Properties.DataSource = this.bsAssets;
            this.xcbAsset.Properties.DisplayMember = "Descrip";
            this.xcbAsset.Properties.DropDownRows = 20;
            this.xcbAsset.Properties.NullText = "";
            this.xcbAsset.Properties.PopupWidth = 750;
            this.xcbAsset.Properties.ReadOnly = true;
            this.xcbAsset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAsset.Properties.ValueMember = "ID";
            this.xcbAsset.Size = new System.Drawing.Size(227, 20);
            this.xcbAsset.TabIndex = 11;
            this.xcbAsset.EditValueChanged += new System.EventHandler(this.xcbAsset_EditValueChanged);
            // 
            // bsAssets
            // 
            this.bsAssets.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // xcbDepartment
            // 
            this.xcbDepartment.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDepartment.Location = new System.Drawing.Point(446, 134);
            this.xcbDepartment.Name = "xcbDepartment";
            this.xcbDepartment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDepartment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDepartment.Properties.DataSource = this.bsDepartments;
            this.xcbDepartment.Properties.DisplayMember = "Name";
            this.xcbDepartment.Properties.NullText = "";
            this.xcbDepartment.Properties.ReadOnly = true;
            this.xcbDepartment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDepartment.Properties.ValueMember = "ID";
            this.xcbDepartment.Size = new System.Drawing.Size(227, 20);
            this.xcbDepartment.TabIndex = 12;
            // 
            // bsDepartments
            // 
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // xcbLocation
            // 
            this.xcbLocation.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbLocation.Location = new System.Drawing.Point(446, 159);
            this.xcbLocation.Name = "xcbLocation";
            this.xcbLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbLocation.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationCode", "Location Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbLocation.Properties.DataSource = this.bsLocations;
            this.xcbLocation.Properties.DisplayMember = "Name";
            this.xcbLocation.Properties.NullText = "";
            this.xcbLocation.Properties.ReadOnly = true;
            this.xcbLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbLocation.Properties.ValueMember = "ID";
            this.xcbLocation.Size = new System.Drawing.Size(227, 20);
            this.xcbLocation.TabIndex = 13;
            // 
            // bsLocations
            // 
            this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // xcbCrew
            // 
            this.xcbCrew.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCrew.Location = new System.Drawing.Point(446, 184);
            this.xcbCrew.Name = "xcbCrew";
            this.xcbCrew.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCrew.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Supervisor", "Supervisor", 61, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbCrew.Properties.DataSource = this.bsCrews;
            this.xcbCrew.Properties.DisplayMember = "Name";
            this.xcbCrew.Properties.NullText = "";
            this.xcbCrew.Properties.ReadOnly = true;
            this.xcbCrew.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCrew.Properties.ValueMember = "ID";
            this.xcbCrew.Size = new System.Drawing.Size(227, 20);
            this.xcbCrew.TabIndex = 14;
            // 
            // bsCrews
            // 
            this.bsCrews.DataSource = typeof(NorlaVio.BusinessEntities.Crew);
            // 
            // xtabAccident
            // 
            this.xtabAccident.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xtabAccident.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(0, 192, 0);
            this.xtabAccident.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabAccident.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabAccident.Controls.Add(this.xcbDamagedAsset);
            this.xtabAccident.Controls.Add(this.labelControl2);
            this.xtabAccident.Controls.Add(this.lblAssetDamage);
            this.xtabAccident.Controls.Add(this.lblDamageType);
            this.xtabAccident.Controls.Add(this.lblDamageResponse);
            this.xtabAccident.Controls.Add(this.xcbDamageResponse);
            this.xtabAccident.Controls.Add(this.xcbDamageType);
            this.xtabAccident.Controls.Add(this.memoAssetDamage);
            this.xtabAccident.Name = "xtabAccident";
            this.xtabAccident.Size = new System.Drawing.Size(1022, 329);
            this.xtabAccident.Text = "Accident";
            // 
            // xcbDamagedAsset
            // 
            this.xcbDamagedAsset.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDamagedAsset.Location = new System.Drawing.Point(124, 17);
            this.xcbDamagedAsset.Name = "xcbDamagedAsset";
            this.xcbDamagedAsset.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDamagedAsset.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LastContact", "Last Contact", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RegoNum", "Rego Num", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDamagedAsset.Properties.DataSource = this.bsAssets;
            this.xcbDamagedAsset.Properties.DisplayMember = "Descrip";
            this.xcbDamagedAsset.Properties.DropDownRows = 20;
            this.xcbDamagedAsset.Properties.NullText = "";
            this.xcbDamagedAsset.Properties.PopupWidth = 750;
            this.xcbDamagedAsset.Properties.ReadOnly = true;
            this.xcbDamagedAsset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDamagedAsset.Properties.ValueMember = "ID";
            this.xcbDamagedAsset.Size = new System.Drawing.Size(545, 20);
            this.xcbDamagedAsset.TabIndex = 46;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(35, 20);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(82, 13);
            this.labelControl2.TabIndex = 45;
            this.labelControl2.Text = "Asset Damaged: ";
            // 
            // lblAssetDamage
            // 
            this.lblAssetDamage.Location = new System.Drawing.Point(41, 98);
            this.lblAssetDamage.Name = "lblAssetDamage";
            this.lblAssetDamage.Size = new System.Drawing.Size(76, 13);
            this.lblAssetDamage.TabIndex = 39;
            this.lblAssetDamage.Text = "Asset Damage: ";
            // 
            // lblDamageType
            // 
            this.lblDamageType.Location = new System.Drawing.Point(44, 46);
            this.lblDamageType.Name = "lblDamageType";
            this.lblDamageType.Size = new System.Drawing.Size(73, 13);
            this.lblDamageType.TabIndex = 41;
            this.lblDamageType.Text = "Damage Type: ";
            // 
            // lblDamageResponse
            // 
            this.lblDamageResponse.Location = new System.Drawing.Point(21, 71);
            this.lblDamageResponse.Name = "lblDamageResponse";
            this.lblDamageResponse.Size = new System.Drawing.Size(96, 13);
            this.lblDamageResponse.TabIndex = 43;
            this.lblDamageResponse.Text = "Damage Response: ";
            // 
            // xcbDamageResponse
            // 
            this.xcbDamageResponse.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDamageResponse.Location = new System.Drawing.Point(124, 68);
            this.xcbDamageResponse.Name = "xcbDamageResponse";
            this.xcbDamageResponse.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDamageResponse.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDamageResponse.Properties.DataSource = this.bsDamageResponses;
            this.xcbDamageResponse.Properties.DisplayMember = "Description";
            this.xcbDamageResponse.Properties.NullText = "";
            this.xcbDamageResponse.Properties.ReadOnly = true;
            this.xcbDamageResponse.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDamageResponse.Properties.ValueMember = "ID";
            this.xcbDamageResponse.Size = new System.Drawing.Size(278, 20);
            this.xcbDamageResponse.TabIndex = 2;
            // 
            // bsDamageResponses
            // 
            this.bsDamageResponses.DataSource = typeof(NorlaVio.BusinessEntities.DamageResponse);
            // 
            // xcbDamageType
            // 
            this.xcbDamageType.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDamageType.Location = new System.Drawing.Point(124, 43);
            this.xcbDamageType.Name = "xcbDamageType";
            this.xcbDamageType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDamageType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDamageType.Properties.DataSource = this.bsDamageTypes;
            this.xcbDamageType.Properties.DisplayMember = "Description";
            this.xcbDamageType.Properties.NullText = "";
            this.xcbDamageType.Properties.ReadOnly = true;
            this.xcbDamageType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDamageType.Properties.ValueMember = "ID";
            this.xcbDamageType.Size = new System.Drawing.Size(278, 20);
            this.xcbDamageType.TabIndex = 1;
            // 
            // bsDamageTypes
            // 
            this.bsDamageTypes.DataSource = typeof(NorlaVio.BusinessEntities.DamageType);
            // 
            // memoAssetDamage
            // 
            this.memoAssetDamage.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoAssetDamage.EditValue = "";
            this.memoAssetDamage.Location = new System.Drawing.Point(124, 94);
            this.memoAssetDamage.Name = "memoAssetDamage";
            this.memoAssetDamage.Properties.ReadOnly = true;
            this.memoAssetDamage.Size = new System.Drawing.Size(879, 228);
            this.memoAssetDamage.TabIndex = 3;
            this.memoAssetDamage.UseOptimizedRendering = true;
            // 
            // xtabInjury
            // 
            this.xtabInjury.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xtabInjury.Appearance.PageClient.BackColor2 = System.Drawing.Color.LightSteelBlue;
            this.xtabInjury.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabInjury.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabInjury.Controls.Add(this.xcbInjuredPerson);
            this.xtabInjury.Controls.Add(this.groupControl1);
            this.xtabInjury.Controls.Add(this.labelControl1);
            this.xtabInjury.Controls.Add(this.lblInjuryResponse);
            this.xtabInjury.Controls.Add(this.xcbInjuryResponse);
            this.xtabInjury.Controls.Add(this.lblInjuryDescription);
            this.xtabInjury.Controls.Add(this.lblInjuryType);
            this.xtabInjury.Controls.Add(this.lblBodyLocation);
            this.xtabInjury.Controls.Add(this.memoInjuryDescription);
            this.xtabInjury.Controls.Add(this.xcbInjuryType);
            this.xtabInjury.Controls.Add(this.txtBodyLocation);
            this.xtabInjury.Name = "xtabInjury";
            this.xtabInjury.Size = new System.Drawing.Size(1022, 329);
            this.xtabInjury.Text = "Injury";
            // 
            // xcbInjuredPerson
            // 
            this.xcbInjuredPerson.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbInjuredPerson.Location = new System.Drawing.Point(109, 7);
            this.xcbInjuredPerson.Name = "xcbInjuredPerson";
            this.xcbInjuredPerson.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbInjuredPerson.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbInjuredPerson.Properties.DataSource = this.bsPeople;
            this.xcbInjuredPerson.Properties.DisplayMember = "AKA";
            this.xcbInjuredPerson.Properties.NullText = "";
            this.xcbInjuredPerson.Properties.ReadOnly = true;
            this.xcbInjuredPerson.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbInjuredPerson.Properties.ValueMember = "ID";
            this.xcbInjuredPerson.Size = new System.Drawing.Size(227, 20);
            this.xcbInjuredPerson.TabIndex = 47;
            // 
            // groupControl1
            // 
            this.groupControl1.Controls.Add(this.labelControl3);
            this.groupControl1.Controls.Add(this.labelControl4);
            this.groupControl1.Controls.Add(this.memoIndustryExperience);
            this.groupControl1.Controls.Add(this.memoSiteExperience);
            this.groupControl1.Location = new System.Drawing.Point(671, 7);
            this.groupControl1.Name = "groupControl1";
            this.groupControl1.Size = new System.Drawing.Size(340, 315);
            this.groupControl1.TabIndex = 6;
            this.groupControl1.Text = "Experience of Injured Person";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(11, 27);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(81, 13);
            this.labelControl3.TabIndex = 52;
            this.labelControl3.Text = "Site Experience: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(10, 171);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(104, 13);
            this.labelControl4.TabIndex = 54;
            this.labelControl4.Text = "Industry Experience: ";
            // 
            // memoIndustryExperience
            // 
            this.memoIndustryExperience.EditValue = "";
            this.memoIndustryExperience.Location = new System.Drawing.Point(7, 188);
            this.memoIndustryExperience.Name = "memoIndustryExperience";
            this.memoIndustryExperience.Properties.ReadOnly = true;
            this.memoIndustryExperience.Size = new System.Drawing.Size(325, 119);
            this.memoIndustryExperience.TabIndex = 1;
            this.memoIndustryExperience.UseOptimizedRendering = true;
            // 
            // memoSiteExperience
            // 
            this.memoSiteExperience.EditValue = "";
            this.memoSiteExperience.Location = new System.Drawing.Point(7, 44);
            this.memoSiteExperience.Name = "memoSiteExperience";
            this.memoSiteExperience.Properties.ReadOnly = true;
            this.memoSiteExperience.Size = new System.Drawing.Size(325, 119);
            this.memoSiteExperience.TabIndex = 0;
            this.memoSiteExperience.UseOptimizedRendering = true;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(25, 10);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(78, 13);
            this.labelControl1.TabIndex = 46;
            this.labelControl1.Text = "Person Injured: ";
            // 
            // lblInjuryResponse
            // 
            this.lblInjuryResponse.Location = new System.Drawing.Point(353, 36);
            this.lblInjuryResponse.Name = "lblInjuryResponse";
            this.lblInjuryResponse.Size = new System.Drawing.Size(86, 13);
            this.lblInjuryResponse.TabIndex = 42;
            this.lblInjuryResponse.Text = "Injury Response: ";
            // 
            // xcbInjuryResponse
            // 
            this.xcbInjuryResponse.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbInjuryResponse.Location = new System.Drawing.Point(445, 32);
            this.xcbInjuryResponse.Name = "xcbInjuryResponse";
            this.xcbInjuryResponse.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbInjuryResponse.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbInjuryResponse.Properties.DataSource = this.bsInjuryResponses;
            this.xcbInjuryResponse.Properties.DisplayMember = "Description";
            this.xcbInjuryResponse.Properties.NullText = "";
            this.xcbInjuryResponse.Properties.ReadOnly = true;
            this.xcbInjuryResponse.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbInjuryResponse.Properties.ValueMember = "ID";
            this.xcbInjuryResponse.Size = new System.Drawing.Size(201, 20);
            this.xcbInjuryResponse.TabIndex = 4;
            // 
            // bsInjuryResponses
            // 
            this.bsInjuryResponses.DataSource = typeof(NorlaVio.BusinessEntities.InjuryResponse);
            // 
            // lblInjuryDescription
            // 
            this.lblInjuryDescription.Location = new System.Drawing.Point(11, 86);
            this.lblInjuryDescription.Name = "lblInjuryDescription";
            this.lblInjuryDescription.Size = new System.Drawing.Size(92, 13);
            this.lblInjuryDescription.TabIndex = 36;
            this.lblInjuryDescription.Text = "Injury Description: ";
            // 
            // lblInjuryType
            // 
            this.lblInjuryType.Location = new System.Drawing.Point(40, 36);
            this.lblInjuryType.Name = "lblInjuryType";
            this.lblInjuryType.Size = new System.Drawing.Size(63, 13);
            this.lblInjuryType.TabIndex = 38;
            this.lblInjuryType.Text = "Injury Type: ";
            // 
            // lblBodyLocation
            // 
            this.lblBodyLocation.Location = new System.Drawing.Point(29, 61);
            this.lblBodyLocation.Name = "lblBodyLocation";
            this.lblBodyLocation.Size = new System.Drawing.Size(74, 13);
            this.lblBodyLocation.TabIndex = 40;
            this.lblBodyLocation.Text = "Body Location: ";
            // 
            // memoInjuryDescription
            // 
            this.memoInjuryDescription.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoInjuryDescription.EditValue = "";
            this.memoInjuryDescription.Location = new System.Drawing.Point(109, 84);
            this.memoInjuryDescription.Name = "memoInjuryDescription";
            this.memoInjuryDescription.Properties.ReadOnly = true;
            this.memoInjuryDescription.Size = new System.Drawing.Size(539, 238);
            this.memoInjuryDescription.TabIndex = 3;
            this.memoInjuryDescription.UseOptimizedRendering = true;
            // 
            // xcbInjuryType
            // 
            this.xcbInjuryType.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbInjuryType.Location = new System.Drawing.Point(109, 32);
            this.xcbInjuryType.Name = "xcbInjuryType";
            this.xcbInjuryType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbInjuryType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbInjuryType.Properties.DataSource = this.bsInjuryTypes;
            this.xcbInjuryType.Properties.DisplayMember = "Description";
            this.xcbInjuryType.Properties.NullText = "";
            this.xcbInjuryType.Properties.ReadOnly = true;
            this.xcbInjuryType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbInjuryType.Properties.ValueMember = "ID";
            this.xcbInjuryType.Size = new System.Drawing.Size(218, 20);
            this.xcbInjuryType.TabIndex = 1;
            // 
            // bsInjuryTypes
            // 
            this.bsInjuryTypes.DataSource = typeof(NorlaVio.BusinessEntities.InjuryType);
            // 
            // txtBodyLocation
            // 
            this.txtBodyLocation.EditValue = "";
            this.txtBodyLocation.Location = new System.Drawing.Point(109, 58);
            this.txtBodyLocation.Name = "txtBodyLocation";
            this.txtBodyLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.txtBodyLocation.Properties.ReadOnly = true;
            this.txtBodyLocation.Size = new System.Drawing.Size(537, 20);
            this.txtBodyLocation.TabIndex = 2;
            this.txtBodyLocation.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.txtBodyLocation_ButtonClick);
            // 
            // xtabIncident
            // 
            this.xtabIncident.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.xtabIncident.Location = new System.Drawing.Point(0, 261);
            this.xtabIncident.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.xtabIncident.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xtabIncident.Name = "xtabIncident";
            this.xtabIncident.SelectedTabPage = this.xtabInjury;
            this.xtabIncident.Size = new System.Drawing.Size(1026, 353);
            this.xtabIncident.TabIndex = 24;
            this.xtabIncident.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabInjury,
            this.xtabAccident,
            this.xtabStatements,
            this.xtabActions});
            // 
            // xtabStatements
            // 
            this.xtabStatements.Controls.Add(this.xcbWitness);
            this.xtabStatements.Controls.Add(this.txtOtherWitness);
            this.xtabStatements.Controls.Add(this.lblOtherWitness);
            this.xtabStatements.Controls.Add(this.lblWitness);
            this.xtabStatements.Controls.Add(this.lblIncidentComments);
            this.xtabStatements.Controls.Add(this.memoIncidentComments);
            this.xtabStatements.Controls.Add(this.lblWitnessStatement);
            this.xtabStatements.Controls.Add(this.lblOtherWitnessStatement);
            this.xtabStatements.Controls.Add(this.memoOtherWitnessStatement);
            this.xtabStatements.Controls.Add(this.memoWitnessStatement);
            this.xtabStatements.Name = "xtabStatements";
            this.xtabStatements.Size = new System.Drawing.Size(1022, 329);
            this.xtabStatements.Text = "Statements";
            // 
            // xcbWitness
            // 
            this.xcbWitness.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbWitness.Location = new System.Drawing.Point(384, 8);
            this.xcbWitness.Name = "xcbWitness";
            this.xcbWitness.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbWitness.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbWitness.Properties.DataSource = this.bsPeople;
            this.xcbWitness.Properties.DisplayMember = "AKA";
            this.xcbWitness.Properties.NullText = "";
            this.xcbWitness.Properties.ReadOnly = true;
            this.xcbWitness.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbWitness.Properties.ValueMember = "ID";
            this.xcbWitness.Size = new System.Drawing.Size(255, 20);
            this.xcbWitness.TabIndex = 45;
            this.xcbWitness.EditValueChanged += new System.EventHandler(this.xcbWitness_EditValueChanged);
            // 
            // txtOtherWitness
            // 
            this.txtOtherWitness.EditValue = "";
            this.txtOtherWitness.Location = new System.Drawing.Point(752, 7);
            this.txtOtherWitness.Name = "txtOtherWitness";
            this.txtOtherWitness.Properties.ReadOnly = true;
            this.txtOtherWitness.Size = new System.Drawing.Size(255, 20);
            this.txtOtherWitness.TabIndex = 3;
            // 
            // lblOtherWitness
            // 
            this.lblOtherWitness.Location = new System.Drawing.Point(670, 10);
            this.lblOtherWitness.Name = "lblOtherWitness";
            this.lblOtherWitness.Size = new System.Drawing.Size(76, 13);
            this.lblOtherWitness.TabIndex = 44;
            this.lblOtherWitness.Text = "Other Witness: ";
            // 
            // lblWitness
            // 
            this.lblWitness.Location = new System.Drawing.Point(333, 10);
            this.lblWitness.Name = "lblWitness";
            this.lblWitness.Size = new System.Drawing.Size(45, 13);
            this.lblWitness.TabIndex = 42;
            this.lblWitness.Text = "Witness: ";
            // 
            // lblIncidentComments
            // 
            this.lblIncidentComments.Location = new System.Drawing.Point(11, 11);
            this.lblIncidentComments.Name = "lblIncidentComments";
            this.lblIncidentComments.Size = new System.Drawing.Size(99, 13);
            this.lblIncidentComments.TabIndex = 40;
            this.lblIncidentComments.Text = "Incident Comments: ";
            // 
            // memoIncidentComments
            // 
            this.memoIncidentComments.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.memoIncidentComments.EditValue = "";
            this.memoIncidentComments.Location = new System.Drawing.Point(5, 30);
            this.memoIncidentComments.Name = "memoIncidentComments";
            this.memoIncidentComments.Properties.ReadOnly = true;
            this.memoIncidentComments.Size = new System.Drawing.Size(323, 292);
            this.memoIncidentComments.TabIndex = 0;
            this.memoIncidentComments.UseOptimizedRendering = true;
            // 
            // lblWitnessStatement
            // 
            this.lblWitnessStatement.Location = new System.Drawing.Point(335, 42);
            this.lblWitnessStatement.Name = "lblWitnessStatement";
            this.lblWitnessStatement.Size = new System.Drawing.Size(98, 13);
            this.lblWitnessStatement.TabIndex = 30;
            this.lblWitnessStatement.Text = "Witness Statement: ";
            // 
            // lblOtherWitnessStatement
            // 
            this.lblOtherWitnessStatement.Location = new System.Drawing.Point(675, 42);
            this.lblOtherWitnessStatement.Name = "lblOtherWitnessStatement";
            this.lblOtherWitnessStatement.Size = new System.Drawing.Size(129, 13);
            this.lblOtherWitnessStatement.TabIndex = 32;
            this.lblOtherWitnessStatement.Text = "Other Witness Statement: ";
            // 
            // memoOtherWitnessStatement
            // 
            this.memoOtherWitnessStatement.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.memoOtherWitnessStatement.EditValue = "";
            this.memoOtherWitnessStatement.Location = new System.Drawing.Point(675, 61);
            this.memoOtherWitnessStatement.Name = "memoOtherWitnessStatement";
            this.memoOtherWitnessStatement.Properties.ReadOnly = true;
            this.memoOtherWitnessStatement.Size = new System.Drawing.Size(332, 261);
            this.memoOtherWitnessStatement.TabIndex = 4;
            this.memoOtherWitnessStatement.UseOptimizedRendering = true;
            // 
            // memoWitnessStatement
            // 
            this.memoWitnessStatement.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.memoWitnessStatement.EditValue = "";
            this.memoWitnessStatement.Location = new System.Drawing.Point(335, 61);
            this.memoWitnessStatement.Name = "memoWitnessStatement";
            this.memoWitnessStatement.Properties.ReadOnly = true;
            this.memoWitnessStatement.Size = new System.Drawing.Size(332, 261);
            this.memoWitnessStatement.TabIndex = 2;
            this.memoWitnessStatement.UseOptimizedRendering = true;
            // 
            // xtabActions
            // 
            this.xtabActions.Controls.Add(this.memoFollowUp);
            this.xtabActions.Controls.Add(this.xcbActionTypes);
            this.xtabActions.Controls.Add(this.labelControl7);
            this.xtabActions.Controls.Add(this.labelControl6);
            this.xtabActions.Controls.Add(this.xcbControlTypes);
            this.xtabActions.Controls.Add(this.labelControl5);
            this.xtabActions.Name = "xtabActions";
            this.xtabActions.Size = new System.Drawing.Size(1022, 329);
            this.xtabActions.Text = "Corrective Actions";
            // 
            // xcbActionTypes
            // 
            this.xcbActionTypes.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbActionTypes.Location = new System.Drawing.Point(166, 25);
            this.xcbActionTypes.Name = "xcbActionTypes";
            this.xcbActionTypes.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbActionTypes.Properties.Appearance.Options.UseFont = true;
            this.xcbActionTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbActionTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 36, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ActionCode", "Action Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbActionTypes.Properties.DataSource = this.bsCorrectiveActions;
            this.xcbActionTypes.Properties.DisplayMember = "Description";
            this.xcbActionTypes.Properties.NullText = "";
            this.xcbActionTypes.Properties.ReadOnly = true;
            this.xcbActionTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbActionTypes.Properties.ValueMember = "ID";
            this.xcbActionTypes.Size = new System.Drawing.Size(256, 20);
            this.xcbActionTypes.TabIndex = 0;
            // 
            // bsCorrectiveActions
            // 
            this.bsCorrectiveActions.DataSource = typeof(NorlaVio.BusinessEntities.CorrectiveActionType);
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(22, 61);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(139, 13);
            this.labelControl6.TabIndex = 11;
            this.labelControl6.Text = "Safety Hierarchy of Control: ";
            // 
            // xcbControlTypes
            // 
            this.xcbControlTypes.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbControlTypes.Location = new System.Drawing.Point(166, 58);
            this.xcbControlTypes.Name = "xcbControlTypes";
            this.xcbControlTypes.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbControlTypes.Properties.Appearance.Options.UseFont = true;
            this.xcbControlTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbControlTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 36, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ControlCode", "Control Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbControlTypes.Properties.DataSource = this.bsSafetyControls;
            this.xcbControlTypes.Properties.DisplayMember = "Description";
            this.xcbControlTypes.Properties.NullText = "";
            this.xcbControlTypes.Properties.ReadOnly = true;
            this.xcbControlTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbControlTypes.Properties.ValueMember = "ID";
            this.xcbControlTypes.Size = new System.Drawing.Size(256, 20);
            this.xcbControlTypes.TabIndex = 1;
            // 
            // bsSafetyControls
            // 
            this.bsSafetyControls.DataSource = typeof(NorlaVio.BusinessEntities.SafetyControlHierarchy);
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(44, 28);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(117, 13);
            this.labelControl5.TabIndex = 9;
            this.labelControl5.Text = "Corrective Action Type: ";
            // 
            // spinDrugTestResult
            // 
            this.spinDrugTestResult.EditValue = "";
            this.spinDrugTestResult.Location = new System.Drawing.Point(922, 210);
            this.spinDrugTestResult.Name = "spinDrugTestResult";
            this.spinDrugTestResult.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.spinDrugTestResult.Properties.Items.AddRange(new object[] {
            "N/A",
            "Negative",
            "Not Negative",
            "Positive",
            "Inconclusive"});
            this.spinDrugTestResult.Properties.ReadOnly = true;
            this.spinDrugTestResult.Size = new System.Drawing.Size(80, 20);
            this.spinDrugTestResult.TabIndex = 21;
            this.spinDrugTestResult.Visible = false;
            // 
            // spinAlcoholTestResult
            // 
            this.spinAlcoholTestResult.EditValue = "";
            this.spinAlcoholTestResult.Location = new System.Drawing.Point(922, 236);
            this.spinAlcoholTestResult.Name = "spinAlcoholTestResult";
            this.spinAlcoholTestResult.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.spinAlcoholTestResult.Properties.Items.AddRange(new object[] {
            "N/A",
            "Negative",
            "Non-Negative",
            "Positive",
            "Inconclusive"});
            this.spinAlcoholTestResult.Properties.ReadOnly = true;
            this.spinAlcoholTestResult.Size = new System.Drawing.Size(80, 20);
            this.spinAlcoholTestResult.TabIndex = 23;
            this.spinAlcoholTestResult.Visible = false;
            // 
            // xcbIncidentType
            // 
            this.xcbIncidentType.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbIncidentType.Location = new System.Drawing.Point(110, 109);
            this.xcbIncidentType.Name = "xcbIncidentType";
            this.xcbIncidentType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbIncidentType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbIncidentType.Properties.DataSource = this.bsIncidentTypes;
            this.xcbIncidentType.Properties.DisplayMember = "Description";
            this.xcbIncidentType.Properties.NullText = "";
            this.xcbIncidentType.Properties.ReadOnly = true;
            this.xcbIncidentType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbIncidentType.Properties.ValueMember = "ID";
            this.xcbIncidentType.Size = new System.Drawing.Size(256, 20);
            this.xcbIncidentType.TabIndex = 4;
            // 
            // bsIncidentTypes
            // 
            this.bsIncidentTypes.DataSource = typeof(NorlaVio.BusinessEntities.IncidentType);
            // 
            // xcbJob
            // 
            this.xcbJob.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbJob.Location = new System.Drawing.Point(805, 185);
            this.xcbJob.Name = "xcbJob";
            this.xcbJob.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJob.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job #", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJob.Properties.DataSource = this.bsJobs;
            this.xcbJob.Properties.DisplayMember = "JobNum";
            this.xcbJob.Properties.NullText = "";
            this.xcbJob.Properties.ReadOnly = true;
            this.xcbJob.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbJob.Properties.ValueMember = "ID";
            this.xcbJob.Size = new System.Drawing.Size(197, 20);
            this.xcbJob.TabIndex = 20;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // lblJob
            // 
            this.lblJob.Location = new System.Drawing.Point(766, 275);
            this.lblJob.Name = "lblJob";
            this.lblJob.Size = new System.Drawing.Size(29, 13);
            this.lblJob.TabIndex = 12;
            this.lblJob.Text = "Shift: ";
            // 
            // xcbProject
            // 
            this.xcbProject.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbProject.Location = new System.Drawing.Point(805, 210);
            this.xcbProject.Name = "xcbProject";
            this.xcbProject.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProject.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project #", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbProject.Properties.DataSource = this.bsProjects;
            this.xcbProject.Properties.DisplayMember = "ProjectNum";
            this.xcbProject.Properties.NullText = "";
            this.xcbProject.Properties.ReadOnly = true;
            this.xcbProject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbProject.Properties.ValueMember = "ID";
            this.xcbProject.Size = new System.Drawing.Size(197, 20);
            this.xcbProject.TabIndex = 21;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // lblProject
            // 
            this.lblProject.Location = new System.Drawing.Point(766, 300);
            this.lblProject.Name = "lblProject";
            this.lblProject.Size = new System.Drawing.Size(29, 13);
            this.lblProject.TabIndex = 12;
            this.lblProject.Text = "Shift: ";
            // 
            // xcbReportedBy
            // 
            this.xcbReportedBy.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbReportedBy.Location = new System.Drawing.Point(805, 81);
            this.xcbReportedBy.Name = "xcbReportedBy";
            this.xcbReportedBy.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbReportedBy.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbReportedBy.Properties.DataSource = this.bsPeople;
            this.xcbReportedBy.Properties.DisplayMember = "AKA";
            this.xcbReportedBy.Properties.NullText = "";
            this.xcbReportedBy.Properties.ReadOnly = true;
            this.xcbReportedBy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbReportedBy.Properties.ValueMember = "ID";
            this.xcbReportedBy.Size = new System.Drawing.Size(197, 20);
            this.xcbReportedBy.TabIndex = 16;
            // 
            // xcbReportedTo
            // 
            this.xcbReportedTo.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbReportedTo.Location = new System.Drawing.Point(805, 106);
            this.xcbReportedTo.Name = "xcbReportedTo";
            this.xcbReportedTo.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbReportedTo.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbReportedTo.Properties.DataSource = this.bsPeople;
            this.xcbReportedTo.Properties.DisplayMember = "AKA";
            this.xcbReportedTo.Properties.NullText = "";
            this.xcbReportedTo.Properties.ReadOnly = true;
            this.xcbReportedTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbReportedTo.Properties.ValueMember = "ID";
            this.xcbReportedTo.Size = new System.Drawing.Size(197, 20);
            this.xcbReportedTo.TabIndex = 17;
            // 
            // xcbSupervisor
            // 
            this.xcbSupervisor.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbSupervisor.Location = new System.Drawing.Point(805, 131);
            this.xcbSupervisor.Name = "xcbSupervisor";
            this.xcbSupervisor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupervisor.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupervisor.Properties.DataSource = this.bsPeople;
            this.xcbSupervisor.Properties.DisplayMember = "AKA";
            this.xcbSupervisor.Properties.NullText = "";
            this.xcbSupervisor.Properties.ReadOnly = true;
            this.xcbSupervisor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSupervisor.Properties.ValueMember = "ID";
            this.xcbSupervisor.Size = new System.Drawing.Size(197, 20);
            this.xcbSupervisor.TabIndex = 18;
            // 
            // timeIncident
            // 
            this.timeIncident.EditValue = new System.DateTime(2013, 5, 8, 0, 0, 0, 0);
            this.timeIncident.Location = new System.Drawing.Point(232, 134);
            this.timeIncident.Name = "timeIncident";
            this.timeIncident.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.timeIncident.Properties.ReadOnly = true;
            this.timeIncident.Size = new System.Drawing.Size(86, 20);
            this.timeIncident.TabIndex = 6;
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(485, 17);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(81, 13);
            this.labelControl7.TabIndex = 11;
            this.labelControl7.Text = "Follow Up Details";
            // 
            // memoFollowUp
            // 
            this.memoFollowUp.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoFollowUp.Location = new System.Drawing.Point(485, 37);
            this.memoFollowUp.Name = "memoFollowUp";
            this.memoFollowUp.Properties.ReadOnly = true;
            this.memoFollowUp.Size = new System.Drawing.Size(524, 282);
            this.memoFollowUp.TabIndex = 12;
            this.memoFollowUp.UseOptimizedRendering = true;
            // 
            // CRUDIncident
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1026, 614);
            this.ControlBox = false;
            this.Controls.Add(this.timeIncident);
            this.Controls.Add(this.xtabIncident);
            this.Controls.Add(this.txtIncidentNum);
            this.Controls.Add(this.lblIncidentNum);
            this.Controls.Add(this.txtIncidentTitle);
            this.Controls.Add(this.lblIncidentTitle);
            this.Controls.Add(this.lblIncidentType);
            this.Controls.Add(this.dteIncidentDate);
            this.Controls.Add(this.lblIncidentDateTime);
            this.Controls.Add(this.txtIncidentLocation);
            this.Controls.Add(this.lblIncidentLocation);
            this.Controls.Add(this.lblIncidentStatus);
            this.Controls.Add(this.lblIncidentCategory);
            this.Controls.Add(this.lblPersonReportingIncident);
            this.Controls.Add(this.lblSupervisor);
            this.Controls.Add(this.dteIncidentReviewed);
            this.Controls.Add(this.lblIncidentReviewed);
            this.Controls.Add(this.lblShift);
            this.Controls.Add(this.lblPersonID);
            this.Controls.Add(this.lblClientID);
            this.Controls.Add(this.lblAssetID);
            this.Controls.Add(this.lblDepartmentID);
            this.Controls.Add(this.lblLocationID);
            this.Controls.Add(this.lblCrewID);
            this.Controls.Add(this.lblReportedTo);
            this.Controls.Add(this.chkDrugTest);
            this.Controls.Add(this.lblDrugTestResult);
            this.Controls.Add(this.chkAlcoholTest);
            this.Controls.Add(this.lblAlcoholTestResult);
            this.Controls.Add(this.chkFollowUpRequired);
            this.Controls.Add(this.xcbIncidentStatus);
            this.Controls.Add(this.xcbIncidentCategory);
            this.Controls.Add(this.xcbShift);
            this.Controls.Add(this.xcbSupervisor);
            this.Controls.Add(this.xcbReportedTo);
            this.Controls.Add(this.xcbReportedBy);
            this.Controls.Add(this.xcbPerson);
            this.Controls.Add(this.xcbClient);
            this.Controls.Add(this.xcbAsset);
            this.Controls.Add(this.xcbDepartment);
            this.Controls.Add(this.xcbLocation);
            this.Controls.Add(this.xcbCrew);
            this.Controls.Add(this.spinDrugTestResult);
            this.Controls.Add(this.spinAlcoholTestResult);
            this.Controls.Add(this.xcbIncidentType);
            this.Name = "CRUDIncident";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Incident Details";
            this.Load += new System.EventHandler(this.CRUDIncident_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsIncident)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentReviewed.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteIncidentReviewed.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDrugTest.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAlcoholTest.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFollowUpRequired.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentStatus.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbShift.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPerson.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPeople)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAsset.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).EndInit();
            this.xtabAccident.ResumeLayout(false);
            this.xtabAccident.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamagedAsset.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamageResponse.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageResponses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDamageType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoAssetDamage.Properties)).EndInit();
            this.xtabInjury.ResumeLayout(false);
            this.xtabInjury.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuredPerson.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            this.groupControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoIndustryExperience.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoSiteExperience.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuryResponse.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryResponses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoInjuryDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInjuryType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBodyLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabIncident)).EndInit();
            this.xtabIncident.ResumeLayout(false);
            this.xtabStatements.ResumeLayout(false);
            this.xtabStatements.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbWitness.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOtherWitness.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoIncidentComments.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoOtherWitnessStatement.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoWitnessStatement.Properties)).EndInit();
            this.xtabActions.ResumeLayout(false);
            this.xtabActions.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbActionTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCorrectiveActions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbControlTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyControls)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDrugTestResult.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAlcoholTestResult.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbIncidentType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJob.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProject.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryNatures)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReportedBy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReportedTo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeIncident.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoFollowUp.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        private System.Windows.Forms.BindingSource bsIncident;
        private DevExpress.XtraEditors.TextEdit txtIncidentNum;
        private DevExpress.XtraEditors.TextEdit txtIncidentTitle;
        private DevExpress.XtraEditors.DateEdit dteIncidentDate;
        private DevExpress.XtraEditors.TextEdit txtIncidentLocation;
        private DevExpress.XtraEditors.DateEdit dteIncidentReviewed;
        private DevExpress.XtraEditors.CheckEdit chkDrugTest;
        private DevExpress.XtraEditors.CheckEdit chkAlcoholTest;
        private DevExpress.XtraEditors.CheckEdit chkFollowUpRequired;
        private DevExpress.XtraEditors.LabelControl lblIncidentNum;
        private DevExpress.XtraEditors.LabelControl lblIncidentTitle;
        private DevExpress.XtraEditors.LabelControl lblIncidentType;
        private DevExpress.XtraEditors.LabelControl lblIncidentDateTime;
        private DevExpress.XtraEditors.LabelControl lblIncidentLocation;
        private DevExpress.XtraEditors.LabelControl lblIncidentStatus;
        private DevExpress.XtraEditors.LabelControl lblIncidentCategory;
        private DevExpress.XtraEditors.LabelControl lblPersonReportingIncident;
        private DevExpress.XtraEditors.LabelControl lblSupervisor;
        private DevExpress.XtraEditors.LabelControl lblIncidentReviewed;
        private DevExpress.XtraEditors.LabelControl lblShift;
        private DevExpress.XtraEditors.LabelControl lblPersonID;
        private DevExpress.XtraEditors.LabelControl lblClientID;
        private DevExpress.XtraEditors.LabelControl lblAssetID;
        private DevExpress.XtraEditors.LabelControl lblDepartmentID;
        private DevExpress.XtraEditors.LabelControl lblLocationID;
        private DevExpress.XtraEditors.LabelControl lblCrewID;
        private DevExpress.XtraEditors.LabelControl lblReportedTo;
        private DevExpress.XtraEditors.LabelControl lblDrugTestResult;
        private DevExpress.XtraEditors.LabelControl lblAlcoholTestResult;
        private DevExpress.XtraTab.XtraTabControl xtabIncident;
        private DevExpress.XtraTab.XtraTabPage xtabInjury;
        private DevExpress.XtraEditors.GroupControl groupControl1;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.MemoEdit memoIndustryExperience;
        private DevExpress.XtraEditors.MemoEdit memoSiteExperience;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl lblInjuryResponse;
        private DevExpress.XtraEditors.LookUpEdit xcbInjuryResponse;
        private DevExpress.XtraEditors.LabelControl lblInjuryDescription;
        private DevExpress.XtraEditors.LabelControl lblInjuryType;
        private DevExpress.XtraEditors.LabelControl lblBodyLocation;
        private DevExpress.XtraEditors.MemoEdit memoInjuryDescription;
        private DevExpress.XtraEditors.LookUpEdit xcbInjuryType;
        private DevExpress.XtraTab.XtraTabPage xtabAccident;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl lblAssetDamage;
        private DevExpress.XtraEditors.LabelControl lblDamageType;
        private DevExpress.XtraEditors.LabelControl lblDamageResponse;
        private DevExpress.XtraEditors.LookUpEdit xcbDamageResponse;
        private DevExpress.XtraEditors.LookUpEdit xcbDamageType;
        private DevExpress.XtraEditors.MemoEdit memoAssetDamage;
        private DevExpress.XtraTab.XtraTabPage xtabStatements;
        private DevExpress.XtraEditors.TextEdit txtOtherWitness;
        private DevExpress.XtraEditors.LabelControl lblOtherWitness;
        private DevExpress.XtraEditors.LabelControl lblWitness;
        private DevExpress.XtraEditors.LabelControl lblIncidentComments;
        private DevExpress.XtraEditors.MemoEdit memoIncidentComments;
        private DevExpress.XtraEditors.LabelControl lblWitnessStatement;
        private DevExpress.XtraEditors.LabelControl lblOtherWitnessStatement;
        private DevExpress.XtraEditors.LabelControl lblJob;
        private DevExpress.XtraEditors.LabelControl lblProject;
        private DevExpress.XtraEditors.MemoEdit memoOtherWitnessStatement;
        private DevExpress.XtraEditors.MemoEdit memoWitnessStatement;
        private DevExpress.XtraEditors.LookUpEdit xcbIncidentStatus;
        private DevExpress.XtraEditors.LookUpEdit xcbIncidentCategory;
        private DevExpress.XtraEditors.LookUpEdit xcbShift;
        private DevExpress.XtraEditors.LookUpEdit xcbPerson;
        private DevExpress.XtraEditors.LookUpEdit xcbClient;
        private DevExpress.XtraEditors.LookUpEdit xcbAsset;
        private DevExpress.XtraEditors.LookUpEdit xcbDepartment;
        private DevExpress.XtraEditors.LookUpEdit xcbLocation;
        private DevExpress.XtraEditors.LookUpEdit xcbCrew;
        private DevExpress.XtraEditors.ComboBoxEdit spinDrugTestResult;
        private DevExpress.XtraEditors.ComboBoxEdit spinAlcoholTestResult;
        private DevExpress.XtraEditors.LookUpEdit xcbIncidentType;
        private System.Windows.Forms.BindingSource bsDamageResponses;
        private System.Windows.Forms.BindingSource bsPeople;
        private System.Windows.Forms.BindingSource bsAssets;
        private System.Windows.Forms.BindingSource bsLocations;
        private System.Windows.Forms.BindingSource bsDepartments;
        private System.Windows.Forms.BindingSource bsCrews;
        private System.Windows.Forms.BindingSource bsShifts;
        private System.Windows.Forms.BindingSource bsClients;
        private System.Windows.Forms.BindingSource bsInjuryTypes;
        private System.Windows.Forms.BindingSource bsInjuryResponses;
        private System.Windows.Forms.BindingSource bsInjuryNatures;
        private System.Windows.Forms.BindingSource bsIncidentTypes;
        private System.Windows.Forms.BindingSource bsIncidentStatus;
        private System.Windows.Forms.BindingSource bsIncidentCategories;
        private System.Windows.Forms.BindingSource bsDamageTypes;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraEditors.TimeEdit timeIncident;
        private DevExpress.XtraEditors.LookUpEdit xcbSupervisor;
        private DevExpress.XtraEditors.LookUpEdit xcbReportedTo;
        private DevExpress.XtraEditors.LookUpEdit xcbReportedBy;
        private DevExpress.XtraEditors.LookUpEdit xcbInjuredPerson;
        private DevExpress.XtraEditors.LookUpEdit xcbDamagedAsset;
        private DevExpress.XtraEditors.LookUpEdit xcbWitness;
        private DevExpress.XtraEditors.LookUpEdit xcbJob;
        private DevExpress.XtraEditors.LookUpEdit xcbProject;
        public DevExpress.XtraEditors.ButtonEdit txtBodyLocation;
        private DevExpress.XtraTab.XtraTabPage xtabActions;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LookUpEdit xcbControlTypes;
        private System.Windows.Forms.BindingSource bsSafetyControls;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private System.Windows.Forms.BindingSource bsCorrectiveActions;
        private DevExpress.XtraEditors.LookUpEdit xcbActionTypes;
        private DevExpress.XtraEditors.MemoEdit memoFollowUp;
        private DevExpress.XtraEditors.LabelControl labelControl7;
    }
}
