namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {
        void InitializeComponentPart2()
        {
            ((System.ComponentModel.ISupportInitialize)(this.spinZoom.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoCalcGeo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUseCustomerAddressForGeo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUseAssetAddressForGeo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbMapProvider.Properties)).BeginInit();
            this.xtabPhone.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoEmailCalls.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEmailToCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEmailToReferred.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEdit4.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPhoneNotificationEmails.Properties)).BeginInit();
            this.xtabProjects.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectStores.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkComplexCalcs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoProjectTerms.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProjectNotificationEmails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpProjectControl)).BeginInit();
            this.grpProjectControl.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinProjectForm.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastProjectNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastProject.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastProject.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProjectPrefix.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoProjectNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpProjectEmails)).BeginInit();
            this.grpProjectEmails.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectAutoEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectEveryChange.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectClientNotify.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectCustomerNotify.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectSuperNotify.Properties)).BeginInit();
            this.xTabQA.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceQA.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpQA)).BeginInit();
            this.grpQA.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.checkEdit2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEquipmentCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkJobEmployee.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkJobTask.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFillAllFields.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xhkJobEquip.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkJobLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkJobCause.Properties)).BeginInit();
            this.xtabQuotes.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkQuoteEveryChange.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkQuoteCustNotif.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkQuoteSuperNotif.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtQuoteNotificationEmails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQuoteForm.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDefaultAdminPercentage.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDefaultMarginPercentage.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastQuoteNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastQuoteDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastQuoteDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtQuotePrefix.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoQuoteNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoQuoteEmail.Properties)).BeginInit();
            this.xtabRego.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtCurrentLogins.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBegin.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCover.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUpdateURL.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEncryptedRegoCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpModules)).BeginInit();
            this.grpModules.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSOPs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCertifications.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkATM.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLicenses.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSafety.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjects.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkServices.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspections.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpRego)).BeginInit();
            this.grpRego.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtRegoCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDatabaseVersion.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinNumberOfStores.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinNumberOfClients.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPassword)).BeginInit();
            this.grpPassword.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtAdminPassword.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAppVersion.Properties)).BeginInit();
            this.xtabStockControl.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkMultiStockLocations.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoPONum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPO.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPO.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastPONum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPOLimit.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoPOText.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoPOEmails.Properties)).BeginInit();
            this.xTabSystem.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbSkin.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpStartup)).BeginInit();
            this.grpStartup.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkAppLaunch.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTips.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkStartJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkStartDiary.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRptPath.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMDFPath.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackupPath.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoEdit.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoConfirm.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUserLayouts.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSaveLayouts.Properties)).BeginInit();
            this.xTabTimesheets.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.rgOvertime.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOvertime2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOvertime1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOrdinaryHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinShiftMaxHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinShiftHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTimesheetEmails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpTimesheets)).BeginInit();
            this.grpTimesheets.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastTimesheetNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastTimesheet.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastTimesheet.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTimesheetPrefix.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoTimesheetNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTimeForm.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpTimesheetEmails)).BeginInit();
            this.grpTimesheetEmails.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimesheetAutoEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimesheetEveryChange.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimesheetNotifyClient.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimesheetNotifyCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimesheetNotifySupervisor.Properties)).BeginInit();
            this.xTabTips.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkShowTips.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTips)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            this.xTabJalnoLor.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock4.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock3.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncludeJobHistory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtHQEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDefaultFieldEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIDefaultForm.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIDataPath.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIFormPath.Properties)).BeginInit();
            this.xTabManagement.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSOPsOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkServicesOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkATMOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectsOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSafetyOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLicensingOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCertificationOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectionsOnOff.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpMgrRpt)).BeginInit();
            this.grpMgrRpt.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinReportFrequency.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDestinationFax.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDestinationEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkManagerReport.Properties)).BeginInit();
            this.xTabWebJobs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayQuote.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayOrderNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayAsset.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceJobQA.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEdit3.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceAssetQA.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayParent.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJobHistoryDepth.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGetGPS.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGetSignature.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGetFuel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimeAudit.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSendEmails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTips)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSystemName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSys)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsComms)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAISys)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCommsPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsWAPSys)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInvPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOpPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsQuotePrefs)).BeginInit();
            this.SuspendLayout();
            this.goodsTimeLabel.AutoSize = true;
            this.goodsTimeLabel.BackColor = System.Drawing.Color.Transparent;
            this.goodsTimeLabel.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.goodsTimeLabel.Location = new System.Drawing.Point(547, 19);
            this.goodsTimeLabel.Name = "goodsTimeLabel";
            this.goodsTimeLabel.Size = new System.Drawing.Size(122, 16);
            this.goodsTimeLabel.TabIndex = 42;
            this.goodsTimeLabel.Text = "Goods Time (Days):";
            this.updateUserLabel.AutoSize = true;
            this.updateUserLabel.BackColor = System.Drawing.Color.Transparent;
            this.updateUserLabel.Location = new System.Drawing.Point(681, 272);
            this.updateUserLabel.Name = "updateUserLabel";
            this.updateUserLabel.Size = new System.Drawing.Size(71, 13);
            this.updateUserLabel.TabIndex = 50;
            this.updateUserLabel.Text = "Update User:";
            this.updateUserLabel.Visible = false;
            this.updatedLabel.AutoSize = true;
            this.updatedLabel.BackColor = System.Drawing.Color.Transparent;
            this.updatedLabel.Location = new System.Drawing.Point(809, 272);
            this.updatedLabel.Name = "updatedLabel";
            this.updatedLabel.Size = new System.Drawing.Size(52, 13);
            this.updatedLabel.TabIndex = 52;
            this.updatedLabel.Text = "Updated:";
            this.updatedLabel.Visible = false;
            this.workPhoneLabel.AutoSize = true;
            this.workPhoneLabel.Location = new System.Drawing.Point(36, 30);
            this.workPhoneLabel.Name = "workPhoneLabel";
            this.workPhoneLabel.Size = new System.Drawing.Size(36, 13);
            this.workPhoneLabel.TabIndex = 35;
            this.workPhoneLabel.Text = "Work:";
            this.faxLabel.AutoSize = true;
            this.faxLabel.Location = new System.Drawing.Point(43, 56);
            this.faxLabel.Name = "faxLabel";
            this.faxLabel.Size = new System.Drawing.Size(29, 13);
            this.faxLabel.TabIndex = 37;
            this.faxLabel.Text = "Fax:";
            this.emailLabel.AutoSize = true;
            this.emailLabel.Location = new System.Drawing.Point(37, 82);
            this.emailLabel.Name = "emailLabel";
            this.emailLabel.Size = new System.Drawing.Size(35, 13);
            this.emailLabel.TabIndex = 39;
            this.emailLabel.Text = "Email:";
            this.regoNumLabel.AutoSize = true;
            this.regoNumLabel.Location = new System.Drawing.Point(17, 33);
            this.regoNumLabel.Name = "regoNumLabel";
            this.regoNumLabel.Size = new System.Drawing.Size(60, 13);
            this.regoNumLabel.TabIndex = 57;
            this.regoNumLabel.Text = "Rego Num:";
            this.keyCodeLabel.AutoSize = true;
            this.keyCodeLabel.Location = new System.Drawing.Point(20, 59);
            this.keyCodeLabel.Name = "keyCodeLabel";
            this.keyCodeLabel.Size = new System.Drawing.Size(57, 13);
            this.keyCodeLabel.TabIndex = 59;
            this.keyCodeLabel.Text = "Key Code:";
            this.versionLabel.AutoSize = true;
            this.versionLabel.Location = new System.Drawing.Point(31, 85);
            this.versionLabel.Name = "versionLabel";
            this.versionLabel.Size = new System.Drawing.Size(46, 13);
            this.versionLabel.TabIndex = 61;
            this.versionLabel.Text = "Version:";
            this.demoDateLabel.AutoSize = true;
            this.demoDateLabel.Location = new System.Drawing.Point(13, 111);
            this.demoDateLabel.Name = "demoDateLabel";
            this.demoDateLabel.Size = new System.Drawing.Size(64, 13);
            this.demoDateLabel.TabIndex = 63;
            this.demoDateLabel.Text = "Demo Date:";
            this.systemNameLabel.AutoSize = true;
            this.systemNameLabel.Location = new System.Drawing.Point(12, 52);
            this.systemNameLabel.Name = "systemNameLabel";
            this.systemNameLabel.Size = new System.Drawing.Size(76, 13);
            this.systemNameLabel.TabIndex = 18;
            this.systemNameLabel.Text = "System Name:";
            this.customerNameLabel.AutoSize = true;
            this.customerNameLabel.BackColor = System.Drawing.Color.Transparent;
            this.customerNameLabel.Location = new System.Drawing.Point(12, 25);
            this.customerNameLabel.Name = "customerNameLabel";
            this.customerNameLabel.Size = new System.Drawing.Size(87, 13);
            this.customerNameLabel.TabIndex = 21;
            this.customerNameLabel.Text = "Customer Name:";
            // 
            // address1Label
            // 
            this.address1Label.AutoSize = true;
            this.address1Label.BackColor = System.Drawing.Color.Transparent;
            this.address1Label.Location = new System.Drawing.Point(43, 51);
            this.address1Label.Name = "address1Label";
            this.address1Label.Size = new System.Drawing.Size(56, 13);
            this.address1Label.TabIndex = 23;
            this.address1Label.Text = "Address1:";
            // 
            // address2Label
            // 
            this.address2Label.AutoSize = true;
            this.address2Label.BackColor = System.Drawing.Color.Transparent;
            this.address2Label.Location = new System.Drawing.Point(43, 77);
            this.address2Label.Name = "address2Label";
            this.address2Label.Size = new System.Drawing.Size(56, 13);
            this.address2Label.TabIndex = 25;
            this.address2Label.Text = "Address2:";
            // 
            // suburbLabel
            // 
            this.suburbLabel.AutoSize = true;
            this.suburbLabel.BackColor = System.Drawing.Color.Transparent;
            this.suburbLabel.Location = new System.Drawing.Point(54, 103);
            this.suburbLabel.Name = "suburbLabel";
            this.suburbLabel.Size = new System.Drawing.Size(45, 13);
            this.suburbLabel.TabIndex = 27;
            this.suburbLabel.Text = "Suburb:";
            // 
            // stateLabel
            // 
            this.stateLabel.AutoSize = true;
            this.stateLabel.BackColor = System.Drawing.Color.Transparent;
            this.stateLabel.Location = new System.Drawing.Point(62, 129);
            this.stateLabel.Name = "stateLabel";
            this.stateLabel.Size = new System.Drawing.Size(37, 13);
            this.stateLabel.TabIndex = 29;
            this.stateLabel.Text = "State:";
            // 
            // postCodeLabel
            // 
            this.postCodeLabel.AutoSize = true;
            this.postCodeLabel.BackColor = System.Drawing.Color.Transparent;
            this.postCodeLabel.Location = new System.Drawing.Point(319, 129);
            this.postCodeLabel.Name = "postCodeLabel";
            this.postCodeLabel.Size = new System.Drawing.Size(60, 13);
            this.postCodeLabel.TabIndex = 31;
            this.postCodeLabel.Text = "Post Code:";
            // 
            // mgrRptFreqLabel
            // 
            this.mgrRptFreqLabel.AutoSize = true;
            this.mgrRptFreqLabel.BackColor = System.Drawing.Color.Transparent;
            this.mgrRptFreqLabel.Location = new System.Drawing.Point(8, 32);
            this.mgrRptFreqLabel.Name = "mgrRptFreqLabel";
            this.mgrRptFreqLabel.Size = new System.Drawing.Size(147, 13);
            this.mgrRptFreqLabel.TabIndex = 44;
            this.mgrRptFreqLabel.Text = "Report Frequency (in hours):";
            this.mgrRptFreqLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.destFaxLabel.AutoSize = true;
            this.destFaxLabel.BackColor = System.Drawing.Color.Transparent;
            this.destFaxLabel.Location = new System.Drawing.Point(101, 58);
            this.destFaxLabel.Name = "destFaxLabel";
            this.destFaxLabel.Size = new System.Drawing.Size(54, 13);
            this.destFaxLabel.TabIndex = 46;
            this.destFaxLabel.Text = "Dest Fax:";
            this.destEmailLabel.AutoSize = true;
            this.destEmailLabel.BackColor = System.Drawing.Color.Transparent;
            this.destEmailLabel.Location = new System.Drawing.Point(95, 84);
            this.destEmailLabel.Name = "destEmailLabel";
            this.destEmailLabel.Size = new System.Drawing.Size(60, 13);
            this.destEmailLabel.TabIndex = 48;
            this.destEmailLabel.Text = "Dest Email:";
            this.tATTargetLabel.AutoSize = true;
            this.tATTargetLabel.BackColor = System.Drawing.Color.Transparent;
            this.tATTargetLabel.Location = new System.Drawing.Point(18, 28);
            this.tATTargetLabel.Name = "tATTargetLabel";
            this.tATTargetLabel.Size = new System.Drawing.Size(65, 13);
            this.tATTargetLabel.TabIndex = 26;
            this.tATTargetLabel.Text = "TAT Target:";
            this.fTFTargetLabel.AutoSize = true;
            this.fTFTargetLabel.BackColor = System.Drawing.Color.Transparent;
            this.fTFTargetLabel.Location = new System.Drawing.Point(19, 52);
            this.fTFTargetLabel.Name = "fTFTargetLabel";
            this.fTFTargetLabel.Size = new System.Drawing.Size(64, 13);
            this.fTFTargetLabel.TabIndex = 28;
            this.fTFTargetLabel.Text = "FTF Target:";
            this.rRUWTargetLabel.AutoSize = true;
            this.rRUWTargetLabel.BackColor = System.Drawing.Color.Transparent;
            this.rRUWTargetLabel.Location = new System.Drawing.Point(6, 75);
            this.rRUWTargetLabel.Name = "rRUWTargetLabel";
            this.rRUWTargetLabel.Size = new System.Drawing.Size(77, 13);
            this.rRUWTargetLabel.TabIndex = 30;
            this.rRUWTargetLabel.Text = "RRUW Target:";
            this.lastJobNumLabel.AutoSize = true;
            this.lastJobNumLabel.BackColor = System.Drawing.Color.Transparent;
            this.lastJobNumLabel.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.lastJobNumLabel.Location = new System.Drawing.Point(48, 25);
            this.lastJobNumLabel.Name = "lastJobNumLabel";
            this.lastJobNumLabel.Size = new System.Drawing.Size(72, 16);
            this.lastJobNumLabel.TabIndex = 48;
            this.lastJobNumLabel.Text = "Last Job #:";
            this.lastJobDateLabel.AutoSize = true;
            this.lastJobDateLabel.BackColor = System.Drawing.Color.Transparent;
            this.lastJobDateLabel.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.lastJobDateLabel.Location = new System.Drawing.Point(31, 51);
            this.lastJobDateLabel.Name = "lastJobDateLabel";
            this.lastJobDateLabel.Size = new System.Drawing.Size(89, 16);
            this.lastJobDateLabel.TabIndex = 50;
            this.lastJobDateLabel.Text = "Last Job Date:";
            this.jobPrefixLabel.AutoSize = true;
            this.jobPrefixLabel.BackColor = System.Drawing.Color.Transparent;
            this.jobPrefixLabel.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.jobPrefixLabel.Location = new System.Drawing.Point(259, 51);
            this.jobPrefixLabel.Name = "jobPrefixLabel";
            this.jobPrefixLabel.Size = new System.Drawing.Size(68, 16);
            this.jobPrefixLabel.TabIndex = 52;
            this.jobPrefixLabel.Text = "Job Prefix:";
            this.jobFormLabel.AutoSize = true;
            this.jobFormLabel.BackColor = System.Drawing.Color.Transparent;
            this.jobFormLabel.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.jobFormLabel.Location = new System.Drawing.Point(261, 25);
            this.jobFormLabel.Name = "jobFormLabel";
            this.jobFormLabel.Size = new System.Drawing.Size(66, 16);
            this.jobFormLabel.TabIndex = 55;
            this.jobFormLabel.Text = "Job Form:";
            this.defaultRateLabel.AutoSize = true;
            this.defaultRateLabel.BackColor = System.Drawing.Color.Transparent;
            this.defaultRateLabel.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.defaultRateLabel.Location = new System.Drawing.Point(23, 25);
            this.defaultRateLabel.Name = "defaultRateLabel";
            this.defaultRateLabel.Size = new System.Drawing.Size(83, 16);
            this.defaultRateLabel.TabIndex = 20;
            this.defaultRateLabel.Text = "Default Rate:";
            this.defaultRateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.billingIntervalLabel.AutoSize = true;
            this.billingIntervalLabel.BackColor = System.Drawing.Color.Transparent;
            this.billingIntervalLabel.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.billingIntervalLabel.Location = new System.Drawing.Point(13, 48);
            this.billingIntervalLabel.Name = "billingIntervalLabel";
            this.billingIntervalLabel.Size = new System.Drawing.Size(93, 16);
            this.billingIntervalLabel.TabIndex = 22;
            this.billingIntervalLabel.Text = "Billing Interval:";
            this.billingIntervalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.rptPathLabel.AutoSize = true;
            this.rptPathLabel.BackColor = System.Drawing.Color.Transparent;
            this.rptPathLabel.Location = new System.Drawing.Point(59, 186);
            this.rptPathLabel.Name = "rptPathLabel";
            this.rptPathLabel.Size = new System.Drawing.Size(69, 13);
            this.rptPathLabel.TabIndex = 55;
            this.rptPathLabel.Text = "Report Path:";
            this.rptPathLabel.Visible = false;
            this.backupPathLabel.AutoSize = true;
            this.backupPathLabel.BackColor = System.Drawing.Color.Transparent;
            this.backupPathLabel.Location = new System.Drawing.Point(58, 212);
            this.backupPathLabel.Name = "backupPathLabel";
            this.backupPathLabel.Size = new System.Drawing.Size(70, 13);
            this.backupPathLabel.TabIndex = 56;
            this.backupPathLabel.Text = "Backup Path:";
            this.backupPathLabel.Visible = false;
            this.gSTRateLabel.AutoSize = true;
            this.gSTRateLabel.BackColor = System.Drawing.Color.Transparent;
            this.gSTRateLabel.Location = new System.Drawing.Point(321, 58);
            this.gSTRateLabel.Name = "gSTRateLabel";
            this.gSTRateLabel.Size = new System.Drawing.Size(56, 13);
            this.gSTRateLabel.TabIndex = 56;
            this.gSTRateLabel.Text = "GST Rate:";
            this.label15.AutoSize = true;
            this.label15.BackColor = System.Drawing.Color.Transparent;
            this.label15.Location = new System.Drawing.Point(71, 238);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(57, 13);
            this.label15.TabIndex = 56;
            this.label15.Text = "MDF Path:";
            this.label15.Visible = false;
            this.databaseVersionLabel.AutoSize = true;
            this.databaseVersionLabel.BackColor = System.Drawing.Color.Transparent;
            this.databaseVersionLabel.Location = new System.Drawing.Point(20, 43);
            this.databaseVersionLabel.Name = "databaseVersionLabel";
            this.databaseVersionLabel.Size = new System.Drawing.Size(95, 13);
            this.databaseVersionLabel.TabIndex = 95;
            this.databaseVersionLabel.Text = "Database Version:";
            this.label16.AutoSize = true;
            this.label16.BackColor = System.Drawing.Color.Transparent;
            this.label16.Location = new System.Drawing.Point(21, 95);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(92, 13);
            this.label16.TabIndex = 93;
            this.label16.Text = "Number Of Sites: ";
            this.numberOfTillsLabel.AutoSize = true;
            this.numberOfTillsLabel.BackColor = System.Drawing.Color.Transparent;
            this.numberOfTillsLabel.Location = new System.Drawing.Point(14, 69);
            this.numberOfTillsLabel.Name = "numberOfTillsLabel";
            this.numberOfTillsLabel.Size = new System.Drawing.Size(101, 13);
            this.numberOfTillsLabel.TabIndex = 92;
            this.numberOfTillsLabel.Text = "Number Of Clients: ";
            this.adminPasswordLabel.AutoSize = true;
            this.adminPasswordLabel.BackColor = System.Drawing.Color.Transparent;
            this.adminPasswordLabel.Location = new System.Drawing.Point(8, 10);
            this.adminPasswordLabel.Name = "adminPasswordLabel";
            this.adminPasswordLabel.Size = new System.Drawing.Size(89, 13);
            this.adminPasswordLabel.TabIndex = 0;
            this.adminPasswordLabel.Text = "Admin Password:";
            this.appVersionLabel.AutoSize = true;
            this.appVersionLabel.BackColor = System.Drawing.Color.Transparent;
            this.appVersionLabel.Location = new System.Drawing.Point(47, 17);
            this.appVersionLabel.Name = "appVersionLabel";
            this.appVersionLabel.Size = new System.Drawing.Size(68, 13);
            this.appVersionLabel.TabIndex = 91;
            this.appVersionLabel.Text = "App Version:";
            this.label27.AutoSize = true;
            this.label27.Location = new System.Drawing.Point(19, 70);
            this.label27.Name = "label27";
            this.label27.Size = new System.Drawing.Size(117, 13);
            this.label27.TabIndex = 25;
            this.label27.Text = "Access Token: Secret: ";
            this.label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label20.AutoSize = true;
            this.label20.Location = new System.Drawing.Point(57, 47);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(79, 13);
            this.label20.TabIndex = 26;
            this.label20.Text = "Access Token: ";
            this.label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label26.AutoSize = true;
            this.label26.Location = new System.Drawing.Point(76, 185);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(60, 13);
            this.label26.TabIndex = 28;
            this.label26.Text = "Password: ";
            this.label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label21.AutoSize = true;
            this.label21.Location = new System.Drawing.Point(53, 94);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(83, 13);
            this.label21.TabIndex = 29;
            this.label21.Text = "Consumer Key: ";
            this.label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label25.AutoSize = true;
            this.label25.Location = new System.Drawing.Point(74, 162);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(62, 13);
            this.label25.TabIndex = 30;
            this.label25.Text = "Username: ";
            this.label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label22.AutoSize = true;
            this.label22.Location = new System.Drawing.Point(84, 24);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(52, 13);
            this.label22.TabIndex = 27;
            this.label22.Text = "API Key: ";
            this.label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label24.AutoSize = true;
            this.label24.Location = new System.Drawing.Point(61, 139);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(75, 13);
            this.label24.TabIndex = 31;
            this.label24.Text = "Request URI: ";
            this.label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label23.AutoSize = true;
            this.label23.Location = new System.Drawing.Point(40, 117);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(96, 13);
            this.label23.TabIndex = 32;
            this.label23.Text = "Consumer Secret: ";
            this.label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label19.AutoSize = true;
            this.label19.Location = new System.Drawing.Point(33, 86);
            this.label19.Name = "label19";
            this.label19.Size = new System.Drawing.Size(85, 13);
            this.label19.TabIndex = 21;
            this.label19.Text = "SMS Originator: ";
            this.label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label18.AutoSize = true;
            this.label18.Location = new System.Drawing.Point(62, 112);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(56, 13);
            this.label18.TabIndex = 23;
            this.label18.Text = "SMS URL: ";
            this.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // sMSCarrierEmailLabel
            // 
            this.sMSCarrierEmailLabel.AutoSize = true;
            this.sMSCarrierEmailLabel.Location = new System.Drawing.Point(33, 30);
            this.sMSCarrierEmailLabel.Name = "sMSCarrierEmailLabel";
            this.sMSCarrierEmailLabel.Size = new System.Drawing.Size(85, 13);
            this.sMSCarrierEmailLabel.TabIndex = 22;
            this.sMSCarrierEmailLabel.Text = "SMS Username: ";
            this.sMSCarrierEmailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // sMSPhoneNumLabel
            // 
            this.sMSPhoneNumLabel.AutoSize = true;
            this.sMSPhoneNumLabel.Location = new System.Drawing.Point(35, 58);
            this.sMSPhoneNumLabel.Name = "sMSPhoneNumLabel";
            this.sMSPhoneNumLabel.Size = new System.Drawing.Size(83, 13);
            this.sMSPhoneNumLabel.TabIndex = 24;
            this.sMSPhoneNumLabel.Text = "SMS Password: ";
            this.sMSPhoneNumLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // sMTPServerLabel
            // 
            this.sMTPServerLabel.AutoSize = true;
            this.sMTPServerLabel.Location = new System.Drawing.Point(38, 33);
            this.sMTPServerLabel.Name = "sMTPServerLabel";
            this.sMTPServerLabel.Size = new System.Drawing.Size(72, 13);
            this.sMTPServerLabel.TabIndex = 7;
            this.sMTPServerLabel.Text = "SMTP Server:";
            this.sMTPServerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // senderEmailLabel
            // 
            this.senderEmailLabel.AutoSize = true;
            this.senderEmailLabel.Location = new System.Drawing.Point(38, 63);
            this.senderEmailLabel.Name = "senderEmailLabel";
            this.senderEmailLabel.Size = new System.Drawing.Size(72, 13);
            this.senderEmailLabel.TabIndex = 8;
            this.senderEmailLabel.Text = "Sender Email:";
            this.senderEmailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label28.AutoSize = true;
            this.label28.Location = new System.Drawing.Point(33, 63);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(117, 13);
            this.label28.TabIndex = 25;
            this.label28.Text = "Access Token: Secret: ";
            this.label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label29.AutoSize = true;
            this.label29.Location = new System.Drawing.Point(71, 40);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(79, 13);
            this.label29.TabIndex = 26;
            this.label29.Text = "Access Token: ";
            this.label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label30.AutoSize = true;
            this.label30.Location = new System.Drawing.Point(90, 178);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(60, 13);
            this.label30.TabIndex = 28;
            this.label30.Text = "Password: ";
            this.label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label31.AutoSize = true;
            this.label31.Location = new System.Drawing.Point(67, 87);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(83, 13);
            this.label31.TabIndex = 29;
            this.label31.Text = "Consumer Key: ";
            this.label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label32.AutoSize = true;
            this.label32.Location = new System.Drawing.Point(88, 155);
            this.label32.Name = "label32";
            this.label32.Size = new System.Drawing.Size(62, 13);
            this.label32.TabIndex = 30;
            this.label32.Text = "Username: ";
            this.label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label33.AutoSize = true;
            this.label33.Location = new System.Drawing.Point(98, 17);
            this.label33.Name = "label33";
            this.label33.Size = new System.Drawing.Size(52, 13);
            this.label33.TabIndex = 27;
            this.label33.Text = "API Key: ";
            this.label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label34.AutoSize = true;
            this.label34.Location = new System.Drawing.Point(75, 132);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(75, 13);
            this.label34.TabIndex = 31;
            this.label34.Text = "Request URI: ";
            this.label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label35.AutoSize = true;
            this.label35.Location = new System.Drawing.Point(54, 110);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(96, 13);
            this.label35.TabIndex = 32;
            this.label35.Text = "Consumer Secret: ";
            this.label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.docketPrinterPortLabel.AutoSize = true;
            this.docketPrinterPortLabel.Location = new System.Drawing.Point(46, 84);
            this.docketPrinterPortLabel.Name = "docketPrinterPortLabel";
            this.docketPrinterPortLabel.Size = new System.Drawing.Size(102, 13);
            this.docketPrinterPortLabel.TabIndex = 20;
            this.docketPrinterPortLabel.Text = "Docket Printer Port:";
            this.docketPrinterPortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // poleDisplayPortLabel
            // 
            this.poleDisplayPortLabel.AutoSize = true;
            this.poleDisplayPortLabel.Location = new System.Drawing.Point(57, 58);
            this.poleDisplayPortLabel.Name = "poleDisplayPortLabel";
            this.poleDisplayPortLabel.Size = new System.Drawing.Size(91, 13);
            this.poleDisplayPortLabel.TabIndex = 19;
            this.poleDisplayPortLabel.Text = "Pole Display Port:";
            this.poleDisplayPortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // cashDrawerPortLabel
            // 
            this.cashDrawerPortLabel.AutoSize = true;
            this.cashDrawerPortLabel.Location = new System.Drawing.Point(52, 32);
            this.cashDrawerPortLabel.Name = "cashDrawerPortLabel";
            this.cashDrawerPortLabel.Size = new System.Drawing.Size(96, 13);
            this.cashDrawerPortLabel.TabIndex = 18;
            this.cashDrawerPortLabel.Text = "Cash Drawer Port:";
            this.cashDrawerPortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.cRUDFormLabel.AutoSize = true;
            this.cRUDFormLabel.BackColor = System.Drawing.Color.Transparent;
            this.cRUDFormLabel.Location = new System.Drawing.Point(149, 44);
            this.cRUDFormLabel.Name = "cRUDFormLabel";
            this.cRUDFormLabel.Size = new System.Drawing.Size(66, 13);
            this.cRUDFormLabel.TabIndex = 0;
            this.cRUDFormLabel.Text = "CRUD Form:";
            this.cRUDFormLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.plantPrefixLabel.AutoSize = true;
            this.plantPrefixLabel.BackColor = System.Drawing.Color.Transparent;
            this.plantPrefixLabel.Location = new System.Drawing.Point(696, 44);
            this.plantPrefixLabel.Name = "plantPrefixLabel";
            this.plantPrefixLabel.Size = new System.Drawing.Size(66, 13);
            this.plantPrefixLabel.TabIndex = 2;
            this.plantPrefixLabel.Text = "Plant Prefix:";
            this.plantPrefixLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label36.AutoSize = true;
            this.label36.BackColor = System.Drawing.Color.Transparent;
            this.label36.Location = new System.Drawing.Point(30, 70);
            this.label36.Name = "label36";
            this.label36.Size = new System.Drawing.Size(185, 13);
            this.label36.TabIndex = 0;
            this.label36.Text = "Flag days expired since last contact: ";
            this.label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label37.AutoSize = true;
            this.label37.BackColor = System.Drawing.Color.Transparent;
            this.label37.Location = new System.Drawing.Point(16, 96);
            this.label37.Name = "label37";
            this.label37.Size = new System.Drawing.Size(199, 13);
            this.label37.TabIndex = 0;
            this.label37.Text = "Flag days expired since last Inspection: ";
            this.label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label38.AutoSize = true;
            this.label38.BackColor = System.Drawing.Color.Transparent;
            this.label38.Location = new System.Drawing.Point(687, 70);
            this.label38.Name = "label38";
            this.label38.Size = new System.Drawing.Size(75, 13);
            this.label38.TabIndex = 2;
            this.label38.Text = "Last Plant ID: ";
            this.label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label39.AutoSize = true;
            this.label39.BackColor = System.Drawing.Color.Transparent;
            this.label39.Location = new System.Drawing.Point(661, 96);
            this.label39.Name = "label39";
            this.label39.Size = new System.Drawing.Size(101, 13);
            this.label39.TabIndex = 2;
            this.label39.Text = "Last Contact Date: ";
            this.label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.label40.AutoSize = true;
            this.label40.BackColor = System.Drawing.Color.Transparent;
            this.label40.Location = new System.Drawing.Point(87, 122);
            this.label40.Name = "label40";
            this.label40.Size = new System.Drawing.Size(128, 13);
            this.label40.TabIndex = 0;
            this.label40.Text = "Default Service Interval: ";
            this.label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            this.label41.AutoSize = true;
            this.label41.BackColor = System.Drawing.Color.Transparent;
            this.label41.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label41.Location = new System.Drawing.Point(27, 26);
            this.label41.Name = "label41";
            this.label41.Size = new System.Drawing.Size(93, 16);
            this.label41.TabIndex = 48;
            this.label41.Text = "Last Project #:";
            this.label42.AutoSize = true;
            this.label42.BackColor = System.Drawing.Color.Transparent;
            this.label42.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label42.Location = new System.Drawing.Point(16, 52);
            this.label42.Name = "label42";
            this.label42.Size = new System.Drawing.Size(105, 16);
            this.label42.TabIndex = 50;
            this.label42.Text = "Last Project Date";
            this.label43.AutoSize = true;
            this.label43.BackColor = System.Drawing.Color.Transparent;
            this.label43.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label43.Location = new System.Drawing.Point(240, 52);
            this.label43.Name = "label43";
            this.label43.Size = new System.Drawing.Size(89, 16);
            this.label43.TabIndex = 52;
            this.label43.Text = "Project Prefix:";
            this.label44.AutoSize = true;
            this.label44.BackColor = System.Drawing.Color.Transparent;
            this.label44.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label44.Location = new System.Drawing.Point(242, 26);
            this.label44.Name = "label44";
            this.label44.Size = new System.Drawing.Size(87, 16);
            this.label44.TabIndex = 57;
            this.label44.Text = "Project Form:";

            this.label45.AutoSize = true;
            this.label45.BackColor = System.Drawing.Color.Transparent;
            this.label45.Location = new System.Drawing.Point(479, 40);
            this.label45.Name = "label45";
            this.label45.Size = new System.Drawing.Size(68, 13);
            this.label45.TabIndex = 55;
            this.label45.Text = "Theme Skin: ";
            this.label45.Visible = false;

            this.label2.AutoSize = true;
            this.label2.BackColor = System.Drawing.Color.Transparent;
            this.label2.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label2.Location = new System.Drawing.Point(566, 192);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(101, 16);
            this.label2.TabIndex = 56;
            this.label2.Text = "New Job Status:";

            this.colActive.Caption = "Active";
            this.colActive.FieldName = "Active";
            this.colActive.Name = "colActive";
            this.colActive.Visible = true;
            this.colActive.VisibleIndex = 0;
            this.colActive.Width = 53;
            this.colShown.Caption = "Shown";
            this.colShown.FieldName = "Shown";
            this.colShown.Name = "colShown";
            this.colShown.Visible = true;
            this.colShown.VisibleIndex = 1;
            this.colShown.Width = 51;

            //---------------------
            // FORM TAB MAIN CONTROLS (xTabPrefs is instance of the XtraTabControl)
            //---------------------

            this.xTabPrefs.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.xTabPrefs.Appearance.BackColor = System.Drawing.Color.White;
            this.xTabPrefs.Appearance.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabPrefs.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabPrefs.Appearance.Options.UseBackColor = true;
            this.xTabPrefs.Location = new System.Drawing.Point(0, 74);
            this.xTabPrefs.MultiLine = DevExpress.Utils.DefaultBoolean.True;
            this.xTabPrefs.Name = "xTabPrefs";
            this.xTabPrefs.SelectedTabPage = this.xTabDetails;
            this.xTabPrefs.ShowTabHeader = DevExpress.Utils.DefaultBoolean.True;
            this.xTabPrefs.Size = new System.Drawing.Size(1037, 378);
            this.xTabPrefs.TabIndex = 3;
            this.xTabPrefs.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xTabDetails,
            this.xTabAccounts,
            this.xtabAssets,
            this.xTabComms,
            this.xtabCustomers,
            this.xtabDocs,
            this.xTabEmails,
            this.xtabIncidents,
            this.xTabInspections,
            this.xtabInvoices,
            this.xTabJobs,
            this.xtabMaps,
            this.xtabPhone,
            this.xtabProjects,
            this.xTabQA,
            this.xtabQuotes,
            this.xtabRego,
            this.xtabStockControl,
            this.xTabSystem,
            this.xTabTimesheets,
            this.xTabTips,
            this.xTabJalnoLor,
            this.xTabManagement,
            this.xTabWebJobs});

            //----------------------------
            // XTAB DETAILS PAGE UPDATES
            //----------------------------

            this.xTabDetails.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xTabDetails.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabDetails.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabDetails.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabDetails.AutoScroll = true;
            this.xTabDetails.Controls.Add(this.groupControl5);
            this.xTabDetails.Controls.Add(this.groupControl4);
            this.xTabDetails.Controls.Add(this.groupControl3);
            this.xTabDetails.Controls.Add(this.groupControl2);
            this.xTabDetails.Name = "xTabDetails";
            this.xTabDetails.Size = new System.Drawing.Size(1035, 320);
            this.xTabDetails.Text = "Details";

            //-----------------------------------
            // GROUP 5 REGISTERED ADDRESS (in Details page)
            //-----------------------------------

            this.groupControl5.Controls.Add(this.customerNameLabel);
            this.groupControl5.Controls.Add(this.txtCustName);
            this.groupControl5.Controls.Add(this.address1Label);
            this.groupControl5.Controls.Add(this.txtAddr1);
            this.groupControl5.Controls.Add(this.address2Label);
            this.groupControl5.Controls.Add(this.txtAddr2);
            this.groupControl5.Controls.Add(this.suburbLabel);
            this.groupControl5.Controls.Add(this.txtSuburb);
            this.groupControl5.Controls.Add(this.stateLabel);
            this.groupControl5.Controls.Add(this.txtState);
            this.groupControl5.Controls.Add(this.postCodeLabel);
            this.groupControl5.Controls.Add(this.txtPostCode);
            this.groupControl5.Location = new System.Drawing.Point(12, 125);
            this.groupControl5.Name = "groupControl5";
            this.groupControl5.Size = new System.Drawing.Size(469, 166);
            this.groupControl5.TabIndex = 1;
            this.groupControl5.Text = "Registered Address";
            this.txtCustName.Location = new System.Drawing.Point(105, 23);
            this.txtCustName.Name = "txtCustName";
            this.txtCustName.Properties.ReadOnly = true;
            this.txtCustName.Size = new System.Drawing.Size(353, 20);
            this.txtCustName.TabIndex = 0;
            // 
            // txtAddr1
            // 
            this.txtAddr1.Location = new System.Drawing.Point(105, 49);
            this.txtAddr1.Name = "txtAddr1";
            this.txtAddr1.Properties.ReadOnly = true;
            this.txtAddr1.Size = new System.Drawing.Size(353, 20);
            this.txtAddr1.TabIndex = 1;
            // 
            // txtAddr2
            // 
            this.txtAddr2.Location = new System.Drawing.Point(105, 75);
            this.txtAddr2.Name = "txtAddr2";
            this.txtAddr2.Properties.ReadOnly = true;
            this.txtAddr2.Size = new System.Drawing.Size(353, 20);
            this.txtAddr2.TabIndex = 2;
            // 
            // txtSuburb
            // 
            this.txtSuburb.Location = new System.Drawing.Point(105, 101);
            this.txtSuburb.Name = "txtSuburb";
            this.txtSuburb.Properties.ReadOnly = true;
            this.txtSuburb.Size = new System.Drawing.Size(353, 20);
            this.txtSuburb.TabIndex = 3;
            // 
            // txtState
            // 
            this.txtState.Location = new System.Drawing.Point(105, 127);
            this.txtState.Name = "txtState";
            this.txtState.Properties.ReadOnly = true;
            this.txtState.Size = new System.Drawing.Size(55, 20);
            this.txtState.TabIndex = 4;
            // 
            // txtPostCode
            // 
            this.txtPostCode.Location = new System.Drawing.Point(385, 127);
            this.txtPostCode.Name = "txtPostCode";
            this.txtPostCode.Properties.ReadOnly = true;
            this.txtPostCode.Size = new System.Drawing.Size(73, 20);
            this.txtPostCode.TabIndex = 5;

            //----------------------------
            // GROUP 4 REGISTRATION (in Details page)
            //----------------------------

            this.groupControl4.Controls.Add(this.regoNumLabel);
            this.groupControl4.Controls.Add(this.txtRegoNum);
            this.groupControl4.Controls.Add(this.keyCodeLabel);
            this.groupControl4.Controls.Add(this.txtKeyCode);
            this.groupControl4.Controls.Add(this.versionLabel);
            this.groupControl4.Controls.Add(this.txtVersion);
            this.groupControl4.Controls.Add(this.demoDateLabel);
            this.groupControl4.Controls.Add(this.dteDemo);
            this.groupControl4.Location = new System.Drawing.Point(521, 10);
            this.groupControl4.Name = "groupControl4";
            this.groupControl4.Size = new System.Drawing.Size(262, 148);
            this.groupControl4.TabIndex = 2;
            this.groupControl4.Text = "Registration";
            this.txtRegoNum.Location = new System.Drawing.Point(83, 31);
            this.txtRegoNum.Name = "txtRegoNum";
            this.txtRegoNum.Properties.ReadOnly = true;
            this.txtRegoNum.Size = new System.Drawing.Size(164, 20);
            this.txtRegoNum.TabIndex = 0;
            // 
            // txtKeyCode
            // 
            this.txtKeyCode.Location = new System.Drawing.Point(83, 57);
            this.txtKeyCode.Name = "txtKeyCode";
            this.txtKeyCode.Properties.ReadOnly = true;
            this.txtKeyCode.Size = new System.Drawing.Size(164, 20);
            this.txtKeyCode.TabIndex = 1;
            // 
            // txtVersion
            // 
            this.txtVersion.Location = new System.Drawing.Point(83, 83);
            this.txtVersion.Name = "txtVersion";
            this.txtVersion.Properties.ReadOnly = true;
            this.txtVersion.Size = new System.Drawing.Size(100, 20);
            this.txtVersion.TabIndex = 2;
            // 
            // dteDemo
            // 
            this.dteDemo.EditValue = null;
            this.dteDemo.Location = new System.Drawing.Point(83, 109);
            this.dteDemo.Name = "dteDemo";
            this.dteDemo.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteDemo.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteDemo.Size = new System.Drawing.Size(100, 20);
            this.dteDemo.TabIndex = 3;

            //----------------------------
            // GROUP 3 PHONES (in Details page)
            //----------------------------

            this.groupControl3.Controls.Add(this.workPhoneLabel);
            this.groupControl3.Controls.Add(this.txtWork);
            this.groupControl3.Controls.Add(this.faxLabel);
            this.groupControl3.Controls.Add(this.txtFax);
            this.groupControl3.Controls.Add(this.emailLabel);
            this.groupControl3.Controls.Add(this.txtEmail);
            this.groupControl3.Location = new System.Drawing.Point(521, 179);
            this.groupControl3.Name = "groupControl3";
            this.groupControl3.Size = new System.Drawing.Size(262, 112);
            this.groupControl3.TabIndex = 3;
            this.groupControl3.Text = "Phones";
            this.txtWork.Location = new System.Drawing.Point(79, 28);
            this.txtWork.Name = "txtWork";
        }
    }
}
