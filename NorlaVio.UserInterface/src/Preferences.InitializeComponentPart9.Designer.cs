#region NameSpaces
using System;

using NorlaVio.BusinessEntities;
#endregion

namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Finishes designer setup; EndInit and ResumeLayout calls must follow all property
        /// assignments.
        /// </summary>
        private void InitializeComponentPart9()
        {
            // 
            // labelControl37
            // 
            this.labelControl37.Location = new System.Drawing.Point(617, 22);
            this.labelControl37.Name = "labelControl37";
            this.labelControl37.Size = new System.Drawing.Size(106, 13);
            this.labelControl37.TabIndex = 1;
            this.labelControl37.Text = "Stock Lookup Type 1: ";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(50, 22);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(56, 13);
            this.labelControl1.TabIndex = 1;
            this.labelControl1.Text = "Form Path: ";
            // 
            // txtHQEmail
            // 
            this.txtHQEmail.Location = new System.Drawing.Point(110, 132);
            this.txtHQEmail.Name = "txtHQEmail";
            this.txtHQEmail.Properties.ReadOnly = true;
            this.txtHQEmail.Size = new System.Drawing.Size(480, 20);
            this.txtHQEmail.TabIndex = 4;
            // 
            // txtDefaultFieldEmail
            // 
            this.txtDefaultFieldEmail.Location = new System.Drawing.Point(110, 103);
            this.txtDefaultFieldEmail.Name = "txtDefaultFieldEmail";
            this.txtDefaultFieldEmail.Properties.ReadOnly = true;
            this.txtDefaultFieldEmail.Size = new System.Drawing.Size(480, 20);
            this.txtDefaultFieldEmail.TabIndex = 3;
            // 
            // txtAIDefaultForm
            // 
            this.txtAIDefaultForm.Location = new System.Drawing.Point(110, 75);
            this.txtAIDefaultForm.Name = "txtAIDefaultForm";
            this.txtAIDefaultForm.Properties.ReadOnly = true;
            this.txtAIDefaultForm.Size = new System.Drawing.Size(480, 20);
            this.txtAIDefaultForm.TabIndex = 2;
            // 
            // txtAIDataPath
            // 
            this.txtAIDataPath.Location = new System.Drawing.Point(110, 47);
            this.txtAIDataPath.Name = "txtAIDataPath";
            this.txtAIDataPath.Properties.ReadOnly = true;
            this.txtAIDataPath.Size = new System.Drawing.Size(480, 20);
            this.txtAIDataPath.TabIndex = 1;
            // 
            // txtAIFormPath
            // 
            this.txtAIFormPath.Location = new System.Drawing.Point(110, 19);
            this.txtAIFormPath.Name = "txtAIFormPath";
            this.txtAIFormPath.Properties.ReadOnly = true;
            this.txtAIFormPath.Size = new System.Drawing.Size(480, 20);
            this.txtAIFormPath.TabIndex = 0;
            // 
            // xTabManagement
            // 
            this.xTabManagement.Appearance.PageClient.BackColor = 
                System.Drawing.Color.White;
            this.xTabManagement.Appearance.PageClient.BackColor2 = 
                System.Drawing.Color.RosyBrown;
            this.xTabManagement.Appearance.PageClient.GradientMode = 
                System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabManagement.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabManagement.AutoScroll = true;
            this.xTabManagement.Controls.Add(this.chkSOPsOnOff);
            this.xTabManagement.Controls.Add(this.chkServicesOnOff);
            this.xTabManagement.Controls.Add(this.chkATMOnOff);
            this.xTabManagement.Controls.Add(this.chkProjectsOnOff);
            this.xTabManagement.Controls.Add(this.chkSafetyOnOff);
            this.xTabManagement.Controls.Add(this.chkLicensingOnOff);
            this.xTabManagement.Controls.Add(this.chkCertificationOnOff);
            this.xTabManagement.Controls.Add(this.chkInspectionsOnOff);
            this.xTabManagement.Controls.Add(this.grpMgrRpt);
            this.xTabManagement.Controls.Add(this.chkManagerReport);
            this.xTabManagement.Name = "xTabManagement";
            this.xTabManagement.PageVisible = false;
            this.xTabManagement.Size = new System.Drawing.Size(1035, 318);
            this.xTabManagement.Text = "Management";
            // 
            // chkSOPsOnOff
            // 
            this.chkSOPsOnOff.Location = new System.Drawing.Point(58, 192);
            this.chkSOPsOnOff.Name = "chkSOPsOnOff";
            this.chkSOPsOnOff.Properties.Caption = "Display SOPs";
            this.chkSOPsOnOff.Properties.ReadOnly = true;
            this.chkSOPsOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkSOPsOnOff.TabIndex = 59;
            this.chkSOPsOnOff.ToolTip = "Turns SOPs module On/Off";
            // 
            // chkServicesOnOff
            // 
            this.chkServicesOnOff.Location = new System.Drawing.Point(58, 169);
            this.chkServicesOnOff.Name = "chkServicesOnOff";
            this.chkServicesOnOff.Properties.Caption = "Display Services";
            this.chkServicesOnOff.Properties.ReadOnly = true;
            this.chkServicesOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkServicesOnOff.TabIndex = 60;
            this.chkServicesOnOff.ToolTip = "Turns Asset Serviceing module On/Off";
            // 
            // chkATMOnOff
            // 
            this.chkATMOnOff.Location = new System.Drawing.Point(58, 31);
            this.chkATMOnOff.Name = "chkATMOnOff";
            this.chkATMOnOff.Properties.Caption = "Display ATM";
            this.chkATMOnOff.Properties.ReadOnly = true;
            this.chkATMOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkATMOnOff.TabIndex = 61;
            this.chkATMOnOff.ToolTip = "Turns Accommodation/Travel/Meals module On/Off";
            // 
            // chkProjectsOnOff
            // 
            this.chkProjectsOnOff.Location = new System.Drawing.Point(58, 124);
            this.chkProjectsOnOff.Name = "chkProjectsOnOff";
            this.chkProjectsOnOff.Properties.Caption = "Display Projects";
            this.chkProjectsOnOff.Properties.ReadOnly = true;
            this.chkProjectsOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkProjectsOnOff.TabIndex = 62;
            this.chkProjectsOnOff.ToolTip = "Turns Projects module On/Off";
            // 
            // chkSafetyOnOff
            // 
            this.chkSafetyOnOff.Location = new System.Drawing.Point(58, 145);
            this.chkSafetyOnOff.Name = "chkSafetyOnOff";
            this.chkSafetyOnOff.Properties.Caption = "Display Safety";
            this.chkSafetyOnOff.Properties.ReadOnly = true;
            this.chkSafetyOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkSafetyOnOff.TabIndex = 55;
            this.chkSafetyOnOff.ToolTip = "Turns Safety module On/Off";
            // 
            // chkLicensingOnOff
            // 
            this.chkLicensingOnOff.Location = new System.Drawing.Point(58, 100);
            this.chkLicensingOnOff.Name = "chkLicensingOnOff";
            this.chkLicensingOnOff.Properties.Caption = "Display Licenses";
            this.chkLicensingOnOff.Properties.ReadOnly = true;
            this.chkLicensingOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkLicensingOnOff.TabIndex = 56;
            this.chkLicensingOnOff.ToolTip = "Turns Licensing module On/Off";
            // 
            // chkCertificationOnOff
            // 
            this.chkCertificationOnOff.Location = new System.Drawing.Point(58, 55);
            this.chkCertificationOnOff.Name = "chkCertificationOnOff";
            this.chkCertificationOnOff.Properties.Caption = "Display Certifications";
            this.chkCertificationOnOff.Properties.ReadOnly = true;
            this.chkCertificationOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkCertificationOnOff.TabIndex = 57;
            this.chkCertificationOnOff.ToolTip = "Turns Certifications module On/Off";
            // 
            // chkInspectionsOnOff
            // 
            this.chkInspectionsOnOff.Location = new System.Drawing.Point(58, 79);
            this.chkInspectionsOnOff.Name = "chkInspectionsOnOff";
            this.chkInspectionsOnOff.Properties.Caption = "Display Inspections";
            this.chkInspectionsOnOff.Properties.ReadOnly = true;
            this.chkInspectionsOnOff.Size = new System.Drawing.Size(167, 17);
            this.chkInspectionsOnOff.TabIndex = 58;
            this.chkInspectionsOnOff.ToolTip = "Turns Inspections module On/Off";
            // 
            // grpMgrRpt
            // 
            this.grpMgrRpt.Controls.Add(this.mgrRptFreqLabel);
            this.grpMgrRpt.Controls.Add(this.spinReportFrequency);
            this.grpMgrRpt.Controls.Add(this.destFaxLabel);
            this.grpMgrRpt.Controls.Add(this.txtDestinationFax);
            this.grpMgrRpt.Controls.Add(this.destEmailLabel);
            this.grpMgrRpt.Controls.Add(this.txtDestinationEmail);
            this.grpMgrRpt.Enabled = false;
            this.grpMgrRpt.Location = new System.Drawing.Point(404, 75);
            this.grpMgrRpt.Name = "grpMgrRpt";
            this.grpMgrRpt.Size = new System.Drawing.Size(437, 112);
            this.grpMgrRpt.TabIndex = 2;
            this.grpMgrRpt.Text = "Manager\'s Report Options";
            this.grpMgrRpt.Visible = false;
            // 
            // spinReportFrequency
            // 
            this.spinReportFrequency.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinReportFrequency.Location = new System.Drawing.Point(160, 28);
            this.spinReportFrequency.Name = "spinReportFrequency";
            this.spinReportFrequency.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReportFrequency.Properties.MaxValue = new decimal(new int[] {
            720,
            0,
            0,
            0});
            this.spinReportFrequency.Properties.ReadOnly = true;
            this.spinReportFrequency.Size = new System.Drawing.Size(51, 20);
            this.spinReportFrequency.TabIndex = 0;
            // 
            // txtDestinationFax
            // 
            this.txtDestinationFax.Location = new System.Drawing.Point(159, 54);
            this.txtDestinationFax.Name = "txtDestinationFax";
            this.txtDestinationFax.Properties.ReadOnly = true;
            this.txtDestinationFax.Size = new System.Drawing.Size(100, 20);
            this.txtDestinationFax.TabIndex = 1;
            // 
            // txtDestinationEmail
            // 
            this.txtDestinationEmail.Location = new System.Drawing.Point(159, 80);
            this.txtDestinationEmail.Name = "txtDestinationEmail";
            this.txtDestinationEmail.Properties.ReadOnly = true;
            this.txtDestinationEmail.Size = new System.Drawing.Size(264, 20);
            this.txtDestinationEmail.TabIndex = 2;
            // 
            // chkManagerReport
            // 
            this.chkManagerReport.Location = new System.Drawing.Point(404, 55);
            this.chkManagerReport.Name = "chkManagerReport";
            this.chkManagerReport.Properties.Caption = "Manager\'s Report";
            this.chkManagerReport.Properties.ReadOnly = true;
            this.chkManagerReport.Size = new System.Drawing.Size(120, 17);
            this.chkManagerReport.TabIndex = 1;
            this.chkManagerReport.Visible = false;
            // 
            // xTabWebJobs
            // 
            this.xTabWebJobs.Controls.Add(this.chkDisplayQuote);
            this.xTabWebJobs.Controls.Add(this.chkDisplayOrderNum);
            this.xTabWebJobs.Controls.Add(this.chkDisplayAsset);
            this.xTabWebJobs.Controls.Add(this.chkEnforceJobQA);
            this.xTabWebJobs.Controls.Add(this.checkEdit3);
            this.xTabWebJobs.Controls.Add(this.chkEnforceAssetQA);
            this.xTabWebJobs.Controls.Add(this.chkDisplayParent);
            this.xTabWebJobs.Controls.Add(this.spinJobHistoryDepth);
            this.xTabWebJobs.Controls.Add(this.lblJobHistoryDepth);
            this.xTabWebJobs.Controls.Add(this.chkGetGPS);
            this.xTabWebJobs.Controls.Add(this.chkGetSignature);
            this.xTabWebJobs.Controls.Add(this.chkGetFuel);
            this.xTabWebJobs.Controls.Add(this.chkTimeAudit);
            this.xTabWebJobs.Controls.Add(this.chkSendEmails);
            this.xTabWebJobs.Name = "xTabWebJobs";
            this.xTabWebJobs.Size = new System.Drawing.Size(1035, 318);
            this.xTabWebJobs.Text = "Web Jobs";
            // 
            // chkDisplayQuote
            // 
            this.chkDisplayQuote.Location = new System.Drawing.Point(90, 26);
            this.chkDisplayQuote.Name = "chkDisplayQuote";
            this.chkDisplayQuote.Properties.Caption = "Display Quote";
            this.chkDisplayQuote.Properties.ReadOnly = true;
            this.chkDisplayQuote.Size = new System.Drawing.Size(100, 17);
            this.chkDisplayQuote.TabIndex = 0;
            // 
            // chkDisplayOrderNum
            // 
            this.chkDisplayOrderNum.Location = new System.Drawing.Point(90, 51);
            this.chkDisplayOrderNum.Name = "chkDisplayOrderNum";
            this.chkDisplayOrderNum.Properties.Caption = "Display Order Number";
            this.chkDisplayOrderNum.Properties.ReadOnly = true;
            this.chkDisplayOrderNum.Size = new System.Drawing.Size(133, 17);
            this.chkDisplayOrderNum.TabIndex = 1;
            // 
            // chkDisplayAsset
            // 
            this.chkDisplayAsset.Location = new System.Drawing.Point(90, 76);
            this.chkDisplayAsset.Name = "chkDisplayAsset";
            this.chkDisplayAsset.Properties.Caption = "Display Asset";
            this.chkDisplayAsset.Properties.ReadOnly = true;
            this.chkDisplayAsset.Size = new System.Drawing.Size(100, 17);
            this.chkDisplayAsset.TabIndex = 2;
            // 
            // chkEnforceJobQA
            // 
            this.chkEnforceJobQA.Location = new System.Drawing.Point(294, 26);
            this.chkEnforceJobQA.Name = "chkEnforceJobQA";
            this.chkEnforceJobQA.Properties.Caption = "Enforce Job QA";
            this.chkEnforceJobQA.Properties.ReadOnly = true;
            this.chkEnforceJobQA.Size = new System.Drawing.Size(100, 17);
            this.chkEnforceJobQA.TabIndex = 4;
            // 
            // checkEdit3
            // 
            this.checkEdit3.Location = new System.Drawing.Point(294, 51);
            this.checkEdit3.Name = "checkEdit3";
            this.checkEdit3.Properties.Caption = "Enforce Customer QA";
            this.checkEdit3.Properties.ReadOnly = true;
            this.checkEdit3.Size = new System.Drawing.Size(136, 17);
            this.checkEdit3.TabIndex = 5;
            // 
            // chkEnforceAssetQA
            // 
            this.chkEnforceAssetQA.Location = new System.Drawing.Point(294, 76);
            this.chkEnforceAssetQA.Name = "chkEnforceAssetQA";
            this.chkEnforceAssetQA.Properties.Caption = "Enforce Asset QA";
            this.chkEnforceAssetQA.Properties.ReadOnly = true;
            this.chkEnforceAssetQA.Size = new System.Drawing.Size(124, 17);
            this.chkEnforceAssetQA.TabIndex = 6;
            // 
            // chkDisplayParent
            // 
            this.chkDisplayParent.Location = new System.Drawing.Point(90, 99);
            this.chkDisplayParent.Name = "chkDisplayParent";
            this.chkDisplayParent.Properties.Caption = "Display Parent";
            this.chkDisplayParent.Properties.ReadOnly = true;
            this.chkDisplayParent.Size = new System.Drawing.Size(100, 17);
            this.chkDisplayParent.TabIndex = 3;
            // 
            // spinJobHistoryDepth
            // 
            this.spinJobHistoryDepth.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinJobHistoryDepth.Location = new System.Drawing.Point(296, 139);
            this.spinJobHistoryDepth.Name = "spinJobHistoryDepth";
            this.spinJobHistoryDepth.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJobHistoryDepth.Properties.IsFloatValue = false;
            this.spinJobHistoryDepth.Properties.Mask.EditMask = "N00";
            this.spinJobHistoryDepth.Properties.ReadOnly = true;
            this.spinJobHistoryDepth.Size = new System.Drawing.Size(59, 20);
            this.spinJobHistoryDepth.TabIndex = 7;
            // 
            // lblJobHistoryDepth
            // 
            this.lblJobHistoryDepth.Location = new System.Drawing.Point(199, 142);
            this.lblJobHistoryDepth.Name = "lblJobHistoryDepth";
            this.lblJobHistoryDepth.Size = new System.Drawing.Size(93, 13);
            this.lblJobHistoryDepth.TabIndex = 30;
            this.lblJobHistoryDepth.Text = "Job History Depth: ";
            // 
            // chkGetGPS
            // 
            this.chkGetGPS.Location = new System.Drawing.Point(540, 26);
            this.chkGetGPS.Name = "chkGetGPS";
            this.chkGetGPS.Properties.Caption = "Get GPS";
            this.chkGetGPS.Properties.ReadOnly = true;
            this.chkGetGPS.Size = new System.Drawing.Size(100, 17);
            this.chkGetGPS.TabIndex = 8;
            // 
            // chkGetSignature
            // 
            this.chkGetSignature.Location = new System.Drawing.Point(540, 51);
            this.chkGetSignature.Name = "chkGetSignature";
            this.chkGetSignature.Properties.Caption = "Get Signature";
            this.chkGetSignature.Properties.ReadOnly = true;
            this.chkGetSignature.Size = new System.Drawing.Size(100, 17);
            this.chkGetSignature.TabIndex = 9;
            // 
            // chkGetFuel
            // 
            this.chkGetFuel.Location = new System.Drawing.Point(540, 76);
            this.chkGetFuel.Name = "chkGetFuel";
            this.chkGetFuel.Properties.Caption = "Get Fuel";
            this.chkGetFuel.Properties.ReadOnly = true;
            this.chkGetFuel.Size = new System.Drawing.Size(100, 17);
            this.chkGetFuel.TabIndex = 10;
            // 
            // chkTimeAudit
            // 
            this.chkTimeAudit.Location = new System.Drawing.Point(540, 101);
            this.chkTimeAudit.Name = "chkTimeAudit";
            this.chkTimeAudit.Properties.Caption = "Time Audit";
            this.chkTimeAudit.Properties.ReadOnly = true;
            this.chkTimeAudit.Size = new System.Drawing.Size(100, 17);
            this.chkTimeAudit.TabIndex = 11;
            // 
            // chkSendEmails
            // 
            this.chkSendEmails.Location = new System.Drawing.Point(540, 126);
            this.chkSendEmails.Name = "chkSendEmails";
            this.chkSendEmails.Properties.Caption = "Send Emails";
            this.chkSendEmails.Properties.ReadOnly = true;
            this.chkSendEmails.Size = new System.Drawing.Size(100, 17);
            this.chkSendEmails.TabIndex = 12;
            // 
            // bsProjectStatus
            // 
            this.bsProjectStatus.DataSource = typeof(NorlaVio.BusinessEntities.ProjectStatus);
            // 
            // gvwTips
            // 
            this.gvwTips.Name = "gvwTips";
            // 
            // colTipID
            // 
            this.colTipID.Name = "colTipID";
            // 
            // colTitle
            // 
            this.colTitle.Name = "colTitle";
            // 
            // colTip
            // 
            this.colTip.Name = "colTip";
            // 
            // txtSystemName
            // 
            this.txtSystemName.Location = new System.Drawing.Point(93, 49);
            this.txtSystemName.Name = "txtSystemName";
            this.txtSystemName.Properties.ReadOnly = true;
            this.txtSystemName.Size = new System.Drawing.Size(383, 20);
            this.txtSystemName.TabIndex = 0;
            // 
            // bsSys
            // 
            this.bsSys.DataSource = typeof(NorlaVio.BusinessEntities.NorlaVio_Sy);
            // 
            // bsJobPrefs
            // 
            this.bsJobPrefs.DataSource = typeof(NorlaVio.BusinessEntities.Job_Pref);
            // 
            // bsAISys
            // 
            this.bsAISys.DataSource = typeof(NorlaVio.BusinessEntities.JalnoLor_Sy);
            // 
            // bsCommsPrefs
            // 
            this.bsCommsPrefs.DataSource = typeof(NorlaVio.BusinessEntities.Comms_Pref);
            // 
            // bsWAPSys
            // 
            this.bsWAPSys.DataSource = typeof(NorlaVio.BusinessEntities.WAP_Sys);
            // 
            // bsStockPrefs
            // 
            this.bsStockPrefs.DataSource = typeof(NorlaVio.BusinessEntities.StockControl_Pref);
            // 
            // bsInvPrefs
            // 
            this.bsInvPrefs.DataSource = typeof(NorlaVio.BusinessEntities.Invoice_Pref);
            // 
            // bsProjectPrefs
            // 
            this.bsProjectPrefs.DataSource = typeof(NorlaVio.BusinessEntities.ProjectPref);
            // 
            // bsOpPrefs
            // 
            this.bsOpPrefs.DataSource = typeof(NorlaVio.BusinessEntities.Operations_Prefs);
            // 
            // ofd
            // 
            this.ofd.FileName = "ofd";
            this.ofd.RestoreDirectory = true;
            // 
            // bsQuotePrefs
            // 
            this.bsQuotePrefs.DataSource = typeof(NorlaVio.BusinessEntities.StockControl_Pref);
            // 
            // Preferences
            // 
            this.Appearance.BackColor = System.Drawing.Color.Khaki;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 14);
            this.ClientSize = new System.Drawing.Size(1038, 452);
            this.ControlBox = false;
            this.Controls.Add(this.systemNameLabel);
            this.Controls.Add(this.txtSystemName);
            this.Controls.Add(this.xTabPrefs);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.LookAndFeel.UseDefaultLookAndFeel = false;
            this.Name = "Preferences";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Preferences";
            this.Load += new System.EventHandler(this.Preferences_Load);
            ((System.ComponentModel.ISupportInitialize)(this.xTabPrefs)).EndInit();
            this.xTabPrefs.ResumeLayout(false);
            this.xTabDetails.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.groupControl5)).EndInit();
            this.groupControl5.ResumeLayout(false);
            this.groupControl5.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSuburb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtState.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl4)).EndInit();
            this.groupControl4.ResumeLayout(false);
            this.groupControl4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtRegoNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtKeyCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtVersion.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDemo.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDemo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl3)).EndInit();
            this.groupControl3.ResumeLayout(false);
            this.groupControl3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtWork.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFax.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl2)).EndInit();
            this.groupControl2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.picClientLogo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtABN.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTradingAs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCompany.Properties)).EndInit();
            this.xTabAccounts.ResumeLayout(false);
            this.xTabAccounts.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkFlagExportedAsPaid.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccountsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCreditHold.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinGST.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpExternal)).EndInit();
            this.grpExternal.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.rgExtAccounting.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpDefaultAccouts)).EndInit();
            this.grpDefaultAccouts.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtExpenses.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCOGS.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSales.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCreditor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDebtor.Properties)).EndInit();
            this.xtabAssets.ResumeLayout(false);
            this.xtabAssets.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtAssetDefaultTab.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLocationSpecific.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipPrefs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUseMetrics.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEquipRoundHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSingleCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastContact.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastContact.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutomaticUpdates.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceServicing.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceCertifications.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastPlantID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPlantPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDefaultServiceInterval.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrestartDays.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinContactDays.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCRUDForm.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbServiceBase.Properties)).EndInit();
            this.xTabComms.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xtraTabControl1)).EndInit();
            this.xtraTabControl1.ResumeLayout(false);
            this.xtabEmail.ResumeLayout(false);
            this.xtabEmail.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtBCCEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSenderEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSMTPServer.Properties)).EndInit();
            this.xtabSMS.ResumeLayout(false);
            this.xtabSMS.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtSMSURL.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSMSPassword.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSMSOriginator.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSMSUsername.Properties)).EndInit();
            this.xtabTwitter.ResumeLayout(false);
            this.xtabTwitter.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterConsumerKey.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterPassword.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterUsername.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterURI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterComsumerSecret.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterTokenSecret.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterAccessToken.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitterAPIKey.Properties)).EndInit();
            this.xtabLinkedIn.ResumeLayout(false);
            this.xtabLinkedIn.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInConsumerKey.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInPassword.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInUsername.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInURI.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInConsumerSecret.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInTokenSecret.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInAccessToken.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedInAPIKey.Properties)).EndInit();
            this.xtabPorts.ResumeLayout(false);
            this.xtabPorts.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinPoleDisplayPort.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDocketPrinterPort.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCashDrawerPort.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHasEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHasSMS.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHasSkype.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLinkedIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHasTwitter.Properties)).EndInit();
            this.xtabCustomers.ResumeLayout(false);
            this.xtabCustomers.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerNotificationEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCEncryptKey.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerDefaultTab.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEncryptCC.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerAutoClose.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerAutoConfirm.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpCustomer)).EndInit();
            this.grpCustomer.ResumeLayout(false);
            this.grpCustomer.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforceCustomerQA.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastCustomerDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastCustomerDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoCustomerNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCustomerCRUD.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl9)).EndInit();
            this.groupControl9.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerAutoEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerEveryChange.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerNotifyCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerNotifySupervisor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCustomerAutoEdit.Properties)).EndInit();
            this.xtabDocs.ResumeLayout(false);
            this.xtabDocs.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtDocNotificationEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            this.groupControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkDeleteFileFromFolder.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastDocNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastDoc.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastDoc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDocPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoDocNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl7)).EndInit();
            this.groupControl7.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkDocAutoEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDocEveryChange.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDocNotifyClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDocNotifySupervisor.Properties)).EndInit();
            this.xTabEmails.ResumeLayout(false);
            this.xTabEmails.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtComplianceEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProjectEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEquipmentEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtErrorEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupervisorEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStockPartsEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtWorkshopEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmployeeEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustomerEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtQuoteEmails.Properties)).EndInit();
            this.xtabIncidents.ResumeLayout(false);
            this.xtabIncidents.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentNotifications.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpIncident)).EndInit();
            this.grpIncident.ResumeLayout(false);
            this.grpIncident.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastIncidentNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastIncident.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastIncident.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtIncidentPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoIncidentNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpIncidentEmails)).EndInit();
            this.grpIncidentEmails.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkIncidentAutoEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncidentEveryChange.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncidentNotifyClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncidentNotifyCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncidentNotifySuper.Properties)).EndInit();
            this.xTabInspections.ResumeLayout(false);
            this.xTabInspections.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtInspectionEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpInspections)).EndInit();
            this.grpInspections.ResumeLayout(false);
            this.grpInspections.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastInspectionNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastInspection.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastInspection.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInspectionPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoInspectionNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpInspectionEmails)).EndInit();
            this.grpInspectionEmails.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectAutoEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectEveryChange.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectNotifyClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectNotifyCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInspectNotifySupervisor.Properties)).EndInit();
            this.xtabInvoices.ResumeLayout(false);
            this.xtabInvoices.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinTaxRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInvTax.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbInvGL.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoReceiptNote.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoInvDisclaimer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoInvNote.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinInvLimit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastInvDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastInvoiceNum.Properties)).EndInit();
            this.xTabJobs.ResumeLayout(false);
            this.xTabJobs.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSWMS.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobDefaultTab.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoJobConditions.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPartStocks.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEnforcePartPOs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUnifyInspectionJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpRate)).EndInit();
            this.grpRate.ResumeLayout(false);
            this.grpRate.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkRoundHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDefaultRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinBillingInterval.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpJobControl)).EndInit();
            this.grpJobControl.ResumeLayout(false);
            this.grpJobControl.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkJobIsTask.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastJobNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastJobDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastJobDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoJobNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJobForm.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl6)).EndInit();
            this.groupControl6.ResumeLayout(false);
            this.groupControl6.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinTAT.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinFTF.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRRUW.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpEmail)).EndInit();
            this.grpEmail.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEveryChange.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotifyClient.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotifyCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotifySupervisor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotifyTech.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinGoodsTime.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTaskUpdatesJob.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.updateUserTextEdit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.updatedDateEdit.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.updatedDateEdit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbNewJobStatus.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).EndInit();
            this.xtabMaps.ResumeLayout(false);
            this.xtabMaps.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtMarkerImage.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinZoom.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoCalcGeo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUseCustomerAddressForGeo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUseAssetAddressForGeo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbMapProvider.Properties)).EndInit();
            this.xtabPhone.ResumeLayout(false);
            this.xtabPhone.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoEmailCalls.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEmailToCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEmailToReferred.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.checkEdit4.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPhoneNotificationEmails.Properties)).EndInit();
            this.xtabProjects.ResumeLayout(false);
            this.xtabProjects.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectStores.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkComplexCalcs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoProjectTerms.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProjectNotificationEmails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpProjectControl)).EndInit();
            this.grpProjectControl.ResumeLayout(false);
            this.grpProjectControl.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinProjectForm.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLastProjectNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastProject.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastProject.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProjectPrefix.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoProjectNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpProjectEmails)).EndInit();
            this.grpProjectEmails.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkProjectAutoEmail.Properties)).EndInit();
        }
    }
}
