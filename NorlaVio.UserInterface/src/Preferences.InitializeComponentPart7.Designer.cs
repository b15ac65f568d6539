using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.Utils;
using DevExpress.XtraReports.UI;

namespace NorlaVio.UserInterface
{
	public partial class Preferences : DevExpress.XtraEditors.XtraForm {



        #region InitializeComponentPart7

        private void InitializeComponentPart7()
        {
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem9 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem9 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem5 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            this.checkEdit2.Name = "checkEdit2";
            this.checkEdit2.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkEdit2.Properties.Appearance.Options.UseFont = true;
            this.checkEdit2.Properties.Caption = "Enforce asset certifications";
            this.checkEdit2.Properties.ReadOnly = true;
            this.checkEdit2.Size = new System.Drawing.Size(321, 20);
            this.checkEdit2.TabIndex = 6;
            // 
            // checkEdit1
            // 
            this.checkEdit1.Enabled = false;
            this.checkEdit1.Location = new System.Drawing.Point(8, 223);
            this.checkEdit1.Name = "checkEdit1";
            this.checkEdit1.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.checkEdit1.Properties.Appearance.Options.UseFont = true;
            this.checkEdit1.Properties.Caption = "Enforce employee licensing";
            this.checkEdit1.Properties.ReadOnly = true;
            this.checkEdit1.Size = new System.Drawing.Size(321, 20);
            this.checkEdit1.TabIndex = 6;
            // 
            // chkEquipmentCustomer
            // 
            this.chkEquipmentCustomer.Enabled = false;
            this.chkEquipmentCustomer.Location = new System.Drawing.Point(8, 169);
            this.chkEquipmentCustomer.Name = "chkEquipmentCustomer";
            this.chkEquipmentCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkEquipmentCustomer.Properties.Appearance.Options.UseFont = true;
            this.chkEquipmentCustomer.Properties.Caption = "Every Equipment item must have a Customer code";
            this.chkEquipmentCustomer.Properties.ReadOnly = true;
            this.chkEquipmentCustomer.Size = new System.Drawing.Size(321, 20);
            this.chkEquipmentCustomer.TabIndex = 6;
            // 
            // chkJobEmployee
            // 
            this.chkJobEmployee.Enabled = false;
            this.chkJobEmployee.Location = new System.Drawing.Point(8, 145);
            this.chkJobEmployee.Name = "chkJobEmployee";
            this.chkJobEmployee.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkJobEmployee.Properties.Appearance.Options.UseFont = true;
            this.chkJobEmployee.Properties.Caption = "Every task must record an Employee ID";
            this.chkJobEmployee.Properties.ReadOnly = true;
            this.chkJobEmployee.Size = new System.Drawing.Size(252, 20);
            this.chkJobEmployee.TabIndex = 5;
            // 
            // chkJobTask
            // 
            this.chkJobTask.Enabled = false;
            this.chkJobTask.Location = new System.Drawing.Point(8, 121);
            this.chkJobTask.Name = "chkJobTask";
            this.chkJobTask.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkJobTask.Properties.Appearance.Options.UseFont = true;
            this.chkJobTask.Properties.Caption = "Every completed job must have a minimum of one (1) Task record";
            this.chkJobTask.Properties.ReadOnly = true;
            this.chkJobTask.Size = new System.Drawing.Size(362, 20);
            this.chkJobTask.TabIndex = 4;
            // 
            // chkFillAllFields
            // 
            this.chkFillAllFields.Enabled = false;
            this.chkFillAllFields.Location = new System.Drawing.Point(8, 97);
            this.chkFillAllFields.Name = "chkFillAllFields";
            this.chkFillAllFields.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkFillAllFields.Properties.Appearance.Options.UseFont = true;
            this.chkFillAllFields.Properties.Caption = "All Job fields must be filled before Job is flagged as complete";
            this.chkFillAllFields.Properties.ReadOnly = true;
            this.chkFillAllFields.Size = new System.Drawing.Size(381, 20);
            this.chkFillAllFields.TabIndex = 3;
            // 
            // xhkJobEquip
            // 
            this.xhkJobEquip.Enabled = false;
            this.xhkJobEquip.Location = new System.Drawing.Point(8, 73);
            this.xhkJobEquip.Name = "xhkJobEquip";
            this.xhkJobEquip.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xhkJobEquip.Properties.Appearance.Options.UseFont = true;
            this.xhkJobEquip.Properties.Caption = "Every Job must have an Equipment item";
            this.xhkJobEquip.Properties.ReadOnly = true;
            this.xhkJobEquip.Size = new System.Drawing.Size(264, 20);
            this.xhkJobEquip.TabIndex = 2;
            // 
            // chkJobLocation
            // 
            this.chkJobLocation.Enabled = false;
            this.chkJobLocation.Location = new System.Drawing.Point(8, 49);
            this.chkJobLocation.Name = "chkJobLocation";
            this.chkJobLocation.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkJobLocation.Properties.Appearance.Options.UseFont = true;
            this.chkJobLocation.Properties.Caption = "Every Job must have a Location";
            this.chkJobLocation.Properties.ReadOnly = true;
            this.chkJobLocation.Size = new System.Drawing.Size(216, 20);
            this.chkJobLocation.TabIndex = 1;
            // 
            // chkJobCause
            // 
            this.chkJobCause.Enabled = false;
            this.chkJobCause.Location = new System.Drawing.Point(8, 25);
            this.chkJobCause.Name = "chkJobCause";
            this.chkJobCause.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkJobCause.Properties.Appearance.Options.UseFont = true;
            this.chkJobCause.Properties.Caption = "Every Job must have a Cause";
            this.chkJobCause.Properties.ReadOnly = true;
            this.chkJobCause.Size = new System.Drawing.Size(216, 20);
            this.chkJobCause.TabIndex = 0;
            // 
            // xtabQuotes
            // 
            this.xtabQuotes.Controls.Add(this.chkQuoteEveryChange);
            this.xtabQuotes.Controls.Add(this.chkQuoteCustNotif);
            this.xtabQuotes.Controls.Add(this.chkQuoteSuperNotif);
            this.xtabQuotes.Controls.Add(this.txtQuoteNotificationEmails);
            this.xtabQuotes.Controls.Add(this.lblQuoteNotificationEmails);
            this.xtabQuotes.Controls.Add(this.spinQuoteForm);
            this.xtabQuotes.Controls.Add(this.lblQuoteForm);
            this.xtabQuotes.Controls.Add(this.spinDefaultAdminPercentage);
            this.xtabQuotes.Controls.Add(this.lblDefaultAdminPercentage);
            this.xtabQuotes.Controls.Add(this.spinDefaultMarginPercentage);
            this.xtabQuotes.Controls.Add(this.lblDefaultMarginPercentage);
            this.xtabQuotes.Controls.Add(this.txtLastQuoteNum);
            this.xtabQuotes.Controls.Add(this.lblLastQuoteNum);
            this.xtabQuotes.Controls.Add(this.dteLastQuoteDate);
            this.xtabQuotes.Controls.Add(this.lblLastQuoteDate);
            this.xtabQuotes.Controls.Add(this.txtQuotePrefix);
            this.xtabQuotes.Controls.Add(this.lblQuotePrefix);
            this.xtabQuotes.Controls.Add(this.chkAutoQuoteNum);
            this.xtabQuotes.Controls.Add(this.chkAutoQuoteEmail);
            this.xtabQuotes.Name = "xtabQuotes";
            this.xtabQuotes.Size = new System.Drawing.Size(1035, 318);
            this.xtabQuotes.Text = "Quotes";
            // 
            // chkQuoteEveryChange
            // 
            this.chkQuoteEveryChange.Location = new System.Drawing.Point(567, 48);
            this.chkQuoteEveryChange.MenuManager = this.barManager;
            this.chkQuoteEveryChange.Name = "chkQuoteEveryChange";
            this.chkQuoteEveryChange.Properties.Caption = "Every Change";
            this.chkQuoteEveryChange.Properties.ReadOnly = true;
            this.chkQuoteEveryChange.Size = new System.Drawing.Size(100, 17);
            this.chkQuoteEveryChange.TabIndex = 8;
            // 
            // chkQuoteCustNotif
            // 
            this.chkQuoteCustNotif.Location = new System.Drawing.Point(567, 73);
            this.chkQuoteCustNotif.MenuManager = this.barManager;
            this.chkQuoteCustNotif.Name = "chkQuoteCustNotif";
            this.chkQuoteCustNotif.Properties.Caption = "Notify Customer";
            this.chkQuoteCustNotif.Properties.ReadOnly = true;
            this.chkQuoteCustNotif.Size = new System.Drawing.Size(100, 17);
            this.chkQuoteCustNotif.TabIndex = 9;
            // 
            // chkQuoteSuperNotif
            // 
            this.chkQuoteSuperNotif.Location = new System.Drawing.Point(567, 98);
            this.chkQuoteSuperNotif.MenuManager = this.barManager;
            this.chkQuoteSuperNotif.Name = "chkQuoteSuperNotif";
            this.chkQuoteSuperNotif.Properties.Caption = "Notify Supervisor";
            this.chkQuoteSuperNotif.Properties.ReadOnly = true;
            this.chkQuoteSuperNotif.Size = new System.Drawing.Size(148, 17);
            this.chkQuoteSuperNotif.TabIndex = 10;
            // 
            // txtQuoteNotificationEmails
            // 
            this.txtQuoteNotificationEmails.EditValue = "";
            this.txtQuoteNotificationEmails.Location = new System.Drawing.Point(117, 227);
            this.txtQuoteNotificationEmails.MenuManager = this.barManager;
            this.txtQuoteNotificationEmails.Name = "txtQuoteNotificationEmails";
            this.txtQuoteNotificationEmails.Properties.ReadOnly = true;
            this.txtQuoteNotificationEmails.Size = new System.Drawing.Size(392, 20);
            this.txtQuoteNotificationEmails.TabIndex = 11;
            // 
            // lblQuoteNotificationEmails
            // 
            this.lblQuoteNotificationEmails.Location = new System.Drawing.Point(18, 230);
            this.lblQuoteNotificationEmails.Name = "lblQuoteNotificationEmails";
            this.lblQuoteNotificationEmails.Size = new System.Drawing.Size(93, 13);
            this.lblQuoteNotificationEmails.TabIndex = 29;
            this.lblQuoteNotificationEmails.Text = "Notification Emails: ";
            // 
            // spinQuoteForm
            // 
            this.spinQuoteForm.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinQuoteForm.Location = new System.Drawing.Point(373, 46);
            this.spinQuoteForm.MenuManager = this.barManager;
            this.spinQuoteForm.Name = "spinQuoteForm";
            this.spinQuoteForm.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinQuoteForm.Properties.IsFloatValue = false;
            this.spinQuoteForm.Properties.Mask.EditMask = "N00";
            this.spinQuoteForm.Properties.ReadOnly = true;
            this.spinQuoteForm.Size = new System.Drawing.Size(41, 20);
            this.spinQuoteForm.TabIndex = 4;
            // 
            // lblQuoteForm
            // 
            this.lblQuoteForm.Location = new System.Drawing.Point(303, 49);
            this.lblQuoteForm.Name = "lblQuoteForm";
            this.lblQuoteForm.Size = new System.Drawing.Size(64, 13);
            this.lblQuoteForm.TabIndex = 31;
            this.lblQuoteForm.Text = "Quote Form: ";
            // 
            // spinDefaultAdminPercentage
            // 
            this.spinDefaultAdminPercentage.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            0});
            this.spinDefaultAdminPercentage.Location = new System.Drawing.Point(373, 71);
            this.spinDefaultAdminPercentage.MenuManager = this.barManager;
            this.spinDefaultAdminPercentage.Name = "spinDefaultAdminPercentage";
            this.spinDefaultAdminPercentage.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDefaultAdminPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinDefaultAdminPercentage.Properties.Mask.EditMask = "P";
            this.spinDefaultAdminPercentage.Properties.ReadOnly = true;
            this.spinDefaultAdminPercentage.Size = new System.Drawing.Size(70, 20);
            this.spinDefaultAdminPercentage.TabIndex = 5;
            // 
            // lblDefaultAdminPercentage
            // 
            this.lblDefaultAdminPercentage.Location = new System.Drawing.Point(235, 74);
            this.lblDefaultAdminPercentage.Name = "lblDefaultAdminPercentage";
            this.lblDefaultAdminPercentage.Size = new System.Drawing.Size(132, 13);
            this.lblDefaultAdminPercentage.TabIndex = 33;
            this.lblDefaultAdminPercentage.Text = "Default Admin Percentage: ";
            // 
            // spinDefaultMarginPercentage
            // 
            this.spinDefaultMarginPercentage.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            0});
            this.spinDefaultMarginPercentage.Location = new System.Drawing.Point(373, 96);
            this.spinDefaultMarginPercentage.MenuManager = this.barManager;
            this.spinDefaultMarginPercentage.Name = "spinDefaultMarginPercentage";
            this.spinDefaultMarginPercentage.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDefaultMarginPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinDefaultMarginPercentage.Properties.Mask.EditMask = "P";
            this.spinDefaultMarginPercentage.Properties.ReadOnly = true;
            this.spinDefaultMarginPercentage.Size = new System.Drawing.Size(70, 20);
            this.spinDefaultMarginPercentage.TabIndex = 6;
            // 
            // lblDefaultMarginPercentage
            // 
            this.lblDefaultMarginPercentage.Location = new System.Drawing.Point(232, 99);
            this.lblDefaultMarginPercentage.Name = "lblDefaultMarginPercentage";
            this.lblDefaultMarginPercentage.Size = new System.Drawing.Size(135, 13);
            this.lblDefaultMarginPercentage.TabIndex = 35;
            this.lblDefaultMarginPercentage.Text = "Default Margin Percentage: ";
            // 
            // txtLastQuoteNum
            // 
            this.txtLastQuoteNum.EditValue = "";
            this.txtLastQuoteNum.Location = new System.Drawing.Point(115, 21);
            this.txtLastQuoteNum.MenuManager = this.barManager;
            this.txtLastQuoteNum.Name = "txtLastQuoteNum";
            this.txtLastQuoteNum.Properties.Mask.EditMask = "f0";
            this.txtLastQuoteNum.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
            this.txtLastQuoteNum.Properties.ReadOnly = true;
            this.txtLastQuoteNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastQuoteNum.TabIndex = 0;
            // 
            // lblLastQuoteNum
            // 
            this.lblLastQuoteNum.Location = new System.Drawing.Point(27, 24);
            this.lblLastQuoteNum.Name = "lblLastQuoteNum";
            this.lblLastQuoteNum.Size = new System.Drawing.Size(84, 13);
            this.lblLastQuoteNum.TabIndex = 13;
            this.lblLastQuoteNum.Text = "Last Quote Num: ";
            // 
            // dteLastQuoteDate
            // 
            this.dteLastQuoteDate.EditValue = null;
            this.dteLastQuoteDate.Location = new System.Drawing.Point(115, 46);
            this.dteLastQuoteDate.MenuManager = this.barManager;
            this.dteLastQuoteDate.Name = "dteLastQuoteDate";
            this.dteLastQuoteDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastQuoteDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastQuoteDate.Properties.ReadOnly = true;
            this.dteLastQuoteDate.Size = new System.Drawing.Size(100, 20);
            this.dteLastQuoteDate.TabIndex = 1;
            // 
            // lblLastQuoteDate
            // 
            this.lblLastQuoteDate.Location = new System.Drawing.Point(25, 49);
            this.lblLastQuoteDate.Name = "lblLastQuoteDate";
            this.lblLastQuoteDate.Size = new System.Drawing.Size(86, 13);
            this.lblLastQuoteDate.TabIndex = 15;
            this.lblLastQuoteDate.Text = "Last Quote Date: ";
            // 
            // txtQuotePrefix
            // 
            this.txtQuotePrefix.EditValue = "";
            this.txtQuotePrefix.Location = new System.Drawing.Point(115, 71);
            this.txtQuotePrefix.MenuManager = this.barManager;
            this.txtQuotePrefix.Name = "txtQuotePrefix";
            this.txtQuotePrefix.Properties.ReadOnly = true;
            this.txtQuotePrefix.Size = new System.Drawing.Size(100, 20);
            this.txtQuotePrefix.TabIndex = 2;
            // 
            // lblQuotePrefix
            // 
            this.lblQuotePrefix.Location = new System.Drawing.Point(43, 74);
            this.lblQuotePrefix.Name = "lblQuotePrefix";
            this.lblQuotePrefix.Size = new System.Drawing.Size(68, 13);
            this.lblQuotePrefix.TabIndex = 17;
            this.lblQuotePrefix.Text = "Quote Prefix: ";
            // 
            // chkAutoQuoteNum
            // 
            this.chkAutoQuoteNum.Location = new System.Drawing.Point(371, 22);
            this.chkAutoQuoteNum.MenuManager = this.barManager;
            this.chkAutoQuoteNum.Name = "chkAutoQuoteNum";
            this.chkAutoQuoteNum.Properties.Caption = "Auto Quote Num";
            this.chkAutoQuoteNum.Properties.ReadOnly = true;
            this.chkAutoQuoteNum.Size = new System.Drawing.Size(100, 17);
            this.chkAutoQuoteNum.TabIndex = 3;
            // 
            // chkAutoQuoteEmail
            // 
            this.chkAutoQuoteEmail.Location = new System.Drawing.Point(567, 23);
            this.chkAutoQuoteEmail.MenuManager = this.barManager;
            this.chkAutoQuoteEmail.Name = "chkAutoQuoteEmail";
            this.chkAutoQuoteEmail.Properties.Caption = "Auto Email";
            this.chkAutoQuoteEmail.Properties.ReadOnly = true;
            this.chkAutoQuoteEmail.Size = new System.Drawing.Size(100, 17);
            this.chkAutoQuoteEmail.TabIndex = 7;
            // 
            // xtabRego
            // 
            this.xtabRego.Controls.Add(this.labelControl7);
            this.xtabRego.Controls.Add(this.labelControl9);
            this.xtabRego.Controls.Add(this.labelControl10);
            this.xtabRego.Controls.Add(this.txtCurrentLogins);
            this.xtabRego.Controls.Add(this.txtBegin);
            this.xtabRego.Controls.Add(this.txtCover);
            this.xtabRego.Controls.Add(this.txtUpdateURL);
            this.xtabRego.Controls.Add(this.txtEncryptedRegoCode);
            this.xtabRego.Controls.Add(this.grpModules);
            this.xtabRego.Controls.Add(this.grpRego);
            this.xtabRego.Controls.Add(this.databaseVersionLabel);
            this.xtabRego.Controls.Add(this.txtDatabaseVersion);
            this.xtabRego.Controls.Add(this.label16);
            this.xtabRego.Controls.Add(this.numberOfTillsLabel);
            this.xtabRego.Controls.Add(this.spinNumberOfStores);
            this.xtabRego.Controls.Add(this.spinNumberOfClients);
            this.xtabRego.Controls.Add(this.grpPassword);
            this.xtabRego.Controls.Add(this.appVersionLabel);
            this.xtabRego.Controls.Add(this.txtAppVersion);
            this.xtabRego.Name = "xtabRego";
            this.xtabRego.Size = new System.Drawing.Size(1035, 318);
            this.xtabRego.Text = "Registration";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(373, 264);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(64, 13);
            this.labelControl7.TabIndex = 104;
            this.labelControl7.Text = "Update URL: ";
            this.labelControl7.Visible = false;
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(449, 233);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(65, 13);
            this.labelControl9.TabIndex = 104;
            this.labelControl9.Text = "Cover Starts:";
            this.labelControl9.Visible = false;
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(633, 233);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(59, 13);
            this.labelControl10.TabIndex = 105;
            this.labelControl10.Text = "Cover Ends:";
            this.labelControl10.Visible = false;
            // 
            // txtCurrentLogins
            // 
            this.txtCurrentLogins.Location = new System.Drawing.Point(184, 66);
            this.txtCurrentLogins.Name = "txtCurrentLogins";
            this.txtCurrentLogins.Properties.ReadOnly = true;
            this.txtCurrentLogins.Size = new System.Drawing.Size(57, 20);
            this.txtCurrentLogins.TabIndex = 101;
            // 
            // txtBegin
            // 
            this.txtBegin.Location = new System.Drawing.Point(518, 229);
            this.txtBegin.Name = "txtBegin";
            this.txtBegin.Properties.ReadOnly = true;
            this.txtBegin.Size = new System.Drawing.Size(85, 20);
            this.txtBegin.TabIndex = 1;
            this.txtBegin.Visible = false;
            // 
            // txtCover
            // 
            this.txtCover.Location = new System.Drawing.Point(696, 229);
            this.txtCover.Name = "txtCover";
            this.txtCover.Properties.ReadOnly = true;
            this.txtCover.Size = new System.Drawing.Size(85, 20);
            this.txtCover.TabIndex = 2;
            this.txtCover.Visible = false;
            // 
            // txtUpdateURL
            // 
            this.txtUpdateURL.Location = new System.Drawing.Point(441, 261);
            this.txtUpdateURL.Name = "txtUpdateURL";
            this.txtUpdateURL.Properties.ReadOnly = true;
            this.txtUpdateURL.Size = new System.Drawing.Size(342, 20);
            this.txtUpdateURL.TabIndex = 4;
            this.txtUpdateURL.Visible = false;
            // 
            // txtEncryptedRegoCode
            // 
            this.txtEncryptedRegoCode.Location = new System.Drawing.Point(22, 259);
            this.txtEncryptedRegoCode.Name = "txtEncryptedRegoCode";
            this.txtEncryptedRegoCode.Properties.ReadOnly = true;
            this.txtEncryptedRegoCode.Size = new System.Drawing.Size(208, 20);
            this.txtEncryptedRegoCode.TabIndex = 4;
            this.txtEncryptedRegoCode.Visible = false;
            // 
            // grpModules
            // 
            this.grpModules.Controls.Add(this.chkSOPs);
            this.grpModules.Controls.Add(this.chkCertifications);
            this.grpModules.Controls.Add(this.chkATM);
            this.grpModules.Controls.Add(this.chkLicenses);
            this.grpModules.Controls.Add(this.chkSafety);
            this.grpModules.Controls.Add(this.chkProjects);
            this.grpModules.Controls.Add(this.chkServices);
            this.grpModules.Controls.Add(this.chkInspections);
            this.grpModules.Location = new System.Drawing.Point(441, 24);
            this.grpModules.Name = "grpModules";
            this.grpModules.Size = new System.Drawing.Size(302, 143);
            this.grpModules.TabIndex = 0;
            this.grpModules.Text = "Modules";
            // 
            // chkSOPs
            // 
            this.chkSOPs.Location = new System.Drawing.Point(190, 104);
            this.chkSOPs.Name = "chkSOPs";
            this.chkSOPs.Properties.Caption = "SOPs";
            this.chkSOPs.Size = new System.Drawing.Size(75, 17);
            this.chkSOPs.TabIndex = 7;
            this.chkSOPs.ToolTip = "Standard Operating Procedures module";
            // 
            // chkCertifications
            // 
            this.chkCertifications.Location = new System.Drawing.Point(38, 50);
            this.chkCertifications.Name = "chkCertifications";
            this.chkCertifications.Properties.Caption = "Certifications";
            this.chkCertifications.Size = new System.Drawing.Size(111, 17);
            this.chkCertifications.TabIndex = 1;
            this.chkCertifications.ToolTip = "Certifications module";
            // 
            // chkATM
            // 
            this.chkATM.Location = new System.Drawing.Point(38, 26);
            this.chkATM.Name = "chkATM";
            this.chkATM.Properties.Caption = "ATM";
            this.chkATM.Size = new System.Drawing.Size(75, 17);
            this.chkATM.TabIndex = 0;
            this.chkATM.ToolTip = "Accommodation, Travel and Meals module";
            // 
            // chkLicenses
            // 
            this.chkLicenses.Location = new System.Drawing.Point(190, 26);
            this.chkLicenses.Name = "chkLicenses";
            this.chkLicenses.Properties.Caption = "Licenses";
            this.chkLicenses.Size = new System.Drawing.Size(94, 17);
            this.chkLicenses.TabIndex = 4;
            this.chkLicenses.ToolTip = "Licenses module";
            // 
            // chkSafety
            // 
            this.chkSafety.Location = new System.Drawing.Point(190, 78);
            this.chkSafety.Name = "chkSafety";
            this.chkSafety.Properties.Caption = "Safety";
            this.chkSafety.Size = new System.Drawing.Size(94, 17);
            this.chkSafety.TabIndex = 6;
            this.chkSafety.ToolTip = "Safety, Incident Reporting & Risk Management module";
            // 
            // chkProjects
            // 
            this.chkProjects.Location = new System.Drawing.Point(190, 51);
            this.chkProjects.Name = "chkProjects";
            this.chkProjects.Properties.Caption = "Projects ";
            this.chkProjects.Size = new System.Drawing.Size(94, 17);
            this.chkProjects.TabIndex = 5;
            this.chkProjects.ToolTip = "Projects module";
            // 
            // chkServices
            // 
            this.chkServices.Location = new System.Drawing.Point(38, 78);
            this.chkServices.Name = "chkServices";
            this.chkServices.Properties.Caption = "Equipment Servicing";
            this.chkServices.Size = new System.Drawing.Size(135, 17);
            this.chkServices.TabIndex = 2;
            this.chkServices.ToolTip = "Equipment Servicing & Certifications module";
            // 
            // chkInspections
            // 
            this.chkInspections.Location = new System.Drawing.Point(38, 106);
            this.chkInspections.Name = "chkInspections";
            this.chkInspections.Properties.Caption = "Inspections";
            this.chkInspections.Size = new System.Drawing.Size(94, 17);
            this.chkInspections.TabIndex = 3;
            this.chkInspections.ToolTip = "Inspections/Prestarts module";
            // 
            // grpRego
            // 
            this.grpRego.Appearance.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.grpRego.Appearance.Options.UseBackColor = true;
            this.grpRego.Controls.Add(this.btnRego);
            this.grpRego.Controls.Add(this.txtRegoCode);
            this.grpRego.Location = new System.Drawing.Point(22, 122);
            this.grpRego.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpRego.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpRego.Name = "grpRego";
            this.grpRego.Size = new System.Drawing.Size(219, 81);
            this.grpRego.TabIndex = 3;
            this.grpRego.Text = "Activation Key";
            // 
            // btnRego
            // 
            this.btnRego.Location = new System.Drawing.Point(49, 51);
            this.btnRego.Name = "btnRego";
            this.btnRego.Size = new System.Drawing.Size(121, 23);
            this.btnRego.TabIndex = 1;
            this.btnRego.Text = "Confirm Registration";
            this.btnRego.Click += new System.EventHandler(this.btnRego_Click);
            // 
            // txtRegoCode
            // 
            this.txtRegoCode.Location = new System.Drawing.Point(5, 25);
            this.txtRegoCode.Name = "txtRegoCode";
            this.txtRegoCode.Properties.ReadOnly = true;
            this.txtRegoCode.Size = new System.Drawing.Size(208, 20);
            this.txtRegoCode.TabIndex = 0;
            // 
            // txtDatabaseVersion
            // 
            this.txtDatabaseVersion.Location = new System.Drawing.Point(121, 40);
            this.txtDatabaseVersion.Name = "txtDatabaseVersion";
            this.txtDatabaseVersion.Properties.ReadOnly = true;
            this.txtDatabaseVersion.Size = new System.Drawing.Size(120, 20);
            this.txtDatabaseVersion.TabIndex = 94;
            // 
            // spinNumberOfStores
            // 
            this.spinNumberOfStores.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinNumberOfStores.Location = new System.Drawing.Point(121, 92);
            this.spinNumberOfStores.Name = "spinNumberOfStores";
            this.spinNumberOfStores.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.spinNumberOfStores.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinNumberOfStores.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinNumberOfStores.Properties.IsFloatValue = false;
            this.spinNumberOfStores.Properties.Mask.EditMask = "N00";
            this.spinNumberOfStores.Properties.MaxValue = new decimal(new int[] {
            9999,
            0,
            0,
            0});
            this.spinNumberOfStores.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinNumberOfStores.Properties.ReadOnly = true;
            this.spinNumberOfStores.Size = new System.Drawing.Size(49, 20);
            this.spinNumberOfStores.TabIndex = 89;
            // 
            // spinNumberOfClients
            // 
            this.spinNumberOfClients.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinNumberOfClients.Location = new System.Drawing.Point(121, 66);
            this.spinNumberOfClients.Name = "spinNumberOfClients";
            this.spinNumberOfClients.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.spinNumberOfClients.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinNumberOfClients.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinNumberOfClients.Properties.IsFloatValue = false;
            this.spinNumberOfClients.Properties.Mask.EditMask = "N00";
            this.spinNumberOfClients.Properties.MaxValue = new decimal(new int[] {
            999,
            0,
            0,
            0});
            this.spinNumberOfClients.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinNumberOfClients.Properties.ReadOnly = true;
            this.spinNumberOfClients.Size = new System.Drawing.Size(49, 20);
            this.spinNumberOfClients.TabIndex = 88;
            // 
            // grpPassword
            // 
            this.grpPassword.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(189)))), ((int)(((byte)(208)))), ((int)(((byte)(248)))));
            this.grpPassword.Appearance.BackColor2 = System.Drawing.Color.RoyalBlue;
            this.grpPassword.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpPassword.Appearance.Options.UseBackColor = true;
            this.grpPassword.Controls.Add(this.adminPasswordLabel);
            this.grpPassword.Controls.Add(this.txtAdminPassword);
            this.grpPassword.Location = new System.Drawing.Point(22, 212);
            this.grpPassword.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpPassword.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpPassword.Name = "grpPassword";
            this.grpPassword.ShowCaption = false;
            this.grpPassword.Size = new System.Drawing.Size(266, 33);
            this.grpPassword.TabIndex = 90;
            this.grpPassword.Text = "Admin Password";
            this.grpPassword.Visible = false;
            // 
            // txtAdminPassword
            // 
            this.txtAdminPassword.Location = new System.Drawing.Point(103, 6);
            this.txtAdminPassword.Name = "txtAdminPassword";
            this.txtAdminPassword.Properties.PasswordChar = '*';
            this.txtAdminPassword.Properties.ReadOnly = true;
            this.txtAdminPassword.Size = new System.Drawing.Size(155, 20);
            toolTipTitleItem9.Text = "Admin Password";
            superToolTip5.Items.Add(toolTipTitleItem9);
            toolTipItem9.LeftIndent = 6;
            toolTipItem9.Text = "Enter the password to be used to gain access to this module and other administra" +
                "tive tasks.";
            superToolTip5.Items.Add(toolTipItem9);
            superToolTip5.Items.Add(toolTipSeparatorItem5);
            toolTipTitleItem10.LeftIndent = 6;
            toolTipTitleItem10.Text = "Do NOT leave this field blank. A blank admin password may cause Touch Till to mal" +
                "function, and data integrity cannot be guaranteed.";
            superToolTip5.Items.Add(toolTipTitleItem10);
            this.txtAdminPassword.SuperTip = superToolTip5;
            this.txtAdminPassword.TabIndex = 0;
            // 
            // txtAppVersion
            // 
            this.txtAppVersion.Location = new System.Drawing.Point(121, 14);
            this.txtAppVersion.Name = "txtAppVersion";
            this.txtAppVersion.Properties.ReadOnly = true;
            this.txtAppVersion.Size = new System.Drawing.Size(120, 20);
            this.txtAppVersion.TabIndex = 87;
            // 
            // xtabStockControl
            // 
            this.xtabStockControl.Appearance.PageClient.BackColor = System.Drawing.Color.PowderBlue;
            this.xtabStockControl.Appearance.PageClient.BackColor2 = System.Drawing.Color.LightBlue;
            this.xtabStockControl.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabStockControl.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabStockControl.Controls.Add(this.chkMultiStockLocations);
            this.xtabStockControl.Controls.Add(this.labelControl22);
            this.xtabStockControl.Controls.Add(this.labelControl21);
            this.xtabStockControl.Controls.Add(this.labelControl20);
            this.xtabStockControl.Controls.Add(this.labelControl19);
            this.xtabStockControl.Controls.Add(this.labelControl18);
            this.xtabStockControl.Controls.Add(this.chkAutoPONum);
            this.xtabStockControl.Controls.Add(this.dteLastPO);
            this.xtabStockControl.Controls.Add(this.txtLastPONum);
            this.xtabStockControl.Controls.Add(this.spinPOLimit);
            this.xtabStockControl.Controls.Add(this.memoPOText);
            this.xtabStockControl.Controls.Add(this.memoPOEmails);
            this.xtabStockControl.Name = "xtabStockControl";
            this.xtabStockControl.Size = new System.Drawing.Size(1035, 318);
            this.xtabStockControl.Text = "Stock Control";
            // 
            // chkMultiStockLocations
            // 
            this.chkMultiStockLocations.Location = new System.Drawing.Point(276, 39);
            this.chkMultiStockLocations.Name = "chkMultiStockLocations";
            this.chkMultiStockLocations.Properties.Caption = "Multiple stock locations?";
            this.chkMultiStockLocations.Properties.ReadOnly = true;
            this.chkMultiStockLocations.Size = new System.Drawing.Size(294, 17);
            this.chkMultiStockLocations.TabIndex = 6;
            // 
            // labelControl22
            // 
            this.labelControl22.Location = new System.Drawing.Point(61, 86);
            this.labelControl22.Name = "labelControl22";
            this.labelControl22.Size = new System.Drawing.Size(93, 13);
            this.labelControl22.TabIndex = 4;
            this.labelControl22.Text = "Notification Emails: ";
            // 
            // labelControl21
            // 
            this.labelControl21.Location = new System.Drawing.Point(23, 41);
            this.labelControl21.Name = "labelControl21";
            this.labelControl21.Size = new System.Drawing.Size(131, 13);
            this.labelControl21.TabIndex = 4;
            this.labelControl21.Text = "Last Purchase Order Date: ";
            // 
            // labelControl20
            // 
            this.labelControl20.Location = new System.Drawing.Point(38, 18);
            this.labelControl20.Name = "labelControl20";
            this.labelControl20.Size = new System.Drawing.Size(116, 13);
            this.labelControl20.TabIndex = 4;
            this.labelControl20.Text = "Last Purchase Order #: ";
            // 
            // labelControl19
            // 
            this.labelControl19.Location = new System.Drawing.Point(9, 127);
            this.labelControl19.Name = "labelControl19";
            this.labelControl19.Size = new System.Drawing.Size(145, 13);
            this.labelControl19.TabIndex = 4;
            this.labelControl19.Text = "Purchase Order Default Text: ";
            // 
            // labelControl18
            // 
            this.labelControl18.Location = new System.Drawing.Point(48, 64);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(106, 13);
            this.labelControl18.TabIndex = 4;
            this.labelControl18.Text = "Purchase Order Limit: ";
            // 
            // chkAutoPONum
            // 
            this.chkAutoPONum.Location = new System.Drawing.Point(276, 61);
            this.chkAutoPONum.Name = "chkAutoPONum";
            this.chkAutoPONum.Properties.Caption = "Automatically increment Purchase Order Numbers.";
            this.chkAutoPONum.Properties.ReadOnly = true;
            this.chkAutoPONum.Size = new System.Drawing.Size(294, 17);
            this.chkAutoPONum.TabIndex = 3;
            // 
            // dteLastPO
            // 
            this.dteLastPO.EditValue = null;
            this.dteLastPO.Location = new System.Drawing.Point(158, 37);
            this.dteLastPO.Name = "dteLastPO";
            this.dteLastPO.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastPO.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastPO.Properties.ReadOnly = true;
            this.dteLastPO.Size = new System.Drawing.Size(100, 20);
            this.dteLastPO.TabIndex = 1;
            // 
            // txtLastPONum
            // 
            this.txtLastPONum.Location = new System.Drawing.Point(158, 14);
            this.txtLastPONum.Name = "txtLastPONum";
            this.txtLastPONum.Properties.ReadOnly = true;
            this.txtLastPONum.Size = new System.Drawing.Size(100, 20);
            this.txtLastPONum.TabIndex = 0;
            // 
            // spinPOLimit
            // 
            this.spinPOLimit.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinPOLimit.Location = new System.Drawing.Point(158, 60);
            this.spinPOLimit.Name = "spinPOLimit";
            this.spinPOLimit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinPOLimit.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinPOLimit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinPOLimit.Properties.ReadOnly = true;
            this.spinPOLimit.Size = new System.Drawing.Size(100, 20);
            this.spinPOLimit.TabIndex = 2;
            this.spinPOLimit.EditValueChanged += new System.EventHandler(this.spinPOLimit_EditValueChanged);
            // 
            // memoPOText
            // 
            this.memoPOText.Location = new System.Drawing.Point(158, 122);
            this.memoPOText.Name = "memoPOText";
            this.memoPOText.Properties.ReadOnly = true;
            this.memoPOText.Size = new System.Drawing.Size(517, 47);
            this.memoPOText.TabIndex = 5;
            this.memoPOText.UseOptimizedRendering = true;
            // 
            // memoPOEmails
            // 
            this.memoPOEmails.Location = new System.Drawing.Point(158, 83);
            this.memoPOEmails.Name = "memoPOEmails";
            this.memoPOEmails.Properties.ReadOnly = true;
            this.memoPOEmails.Size = new System.Drawing.Size(517, 35);
            this.memoPOEmails.TabIndex = 4;
            this.memoPOEmails.UseOptimizedRendering = true;
            // 
            // xTabSystem
            // 
            this.xTabSystem.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xTabSystem.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabSystem.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabSystem.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabSystem.Controls.Add(this.cbSkin);
            this.xTabSystem.Controls.Add(this.grpStartup);
            this.xTabSystem.Controls.Add(this.label45);
            this.xTabSystem.Controls.Add(this.rptPathLabel);
            this.xTabSystem.Controls.Add(this.txtRptPath);
            this.xTabSystem.Controls.Add(this.label15);
            this.xTabSystem.Controls.Add(this.backupPathLabel);
            this.xTabSystem.Controls.Add(this.txtMDFPath);
            this.xTabSystem.Controls.Add(this.txtBackupPath);
            this.xTabSystem.Controls.Add(this.chkAutoEdit);
            this.xTabSystem.Controls.Add(this.chkAutoConfirm);
            this.xTabSystem.Controls.Add(this.chkUserLayouts);
            this.xTabSystem.Controls.Add(this.chkSaveLayouts);
            this.xTabSystem.Name = "xTabSystem";
            this.xTabSystem.Size = new System.Drawing.Size(1035, 318);
            this.xTabSystem.Text = "System";
            // 
            // cbSkin
            // 
            this.cbSkin.Location = new System.Drawing.Point(551, 36);
            this.cbSkin.Name = "cbSkin";
            this.cbSkin.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
        }

        #endregion
    }
}
