using NorlaVio.Presentation.PL;
using System.Linq;
namespace NorlaVio.UserInterface {
public partial class Preferences : DevExpress.XtraEditors.XtraForm {
    private void InitializeComponentPart4() {
        this.xtabPorts.Controls.Add(this.spinDocketPrinterPort);
        this.xtabPorts.Controls.Add(this.docketPrinterPortLabel);
        this.xtabPorts.Controls.Add(this.poleDisplayPortLabel);
        this.xtabPorts.Controls.Add(this.cashDrawerPortLabel);
        this.xtabPorts.Controls.Add(this.spinCashDrawerPort);
        this.xtabPorts.Name = "xtabPorts";
        this.xtabPorts.Size = new System.Drawing.Size(790, 225);
        this.xtabPorts.Text = "Ports";
        //
        // spinPoleDisplayPort
        //
        this.spinPoleDisplayPort.EditValue = new decimal(new int[] {
        0,
        0,
        0,
        0});
        this.spinPoleDisplayPort.Location = new System.Drawing.Point(151, 55);
        this.spinPoleDisplayPort.Name = "spinPoleDisplayPort";
        this.spinPoleDisplayPort.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.spinPoleDisplayPort.Size = new System.Drawing.Size(71, 20);
        this.spinPoleDisplayPort.TabIndex = 1;
        //
        // spinDocketPrinterPort
        //
        this.spinDocketPrinterPort.EditValue = new decimal(new int[] {
        0,
        0,
        0,
        0});
        this.spinDocketPrinterPort.Location = new System.Drawing.Point(151, 81);
        this.spinDocketPrinterPort.Name = "spinDocketPrinterPort";
        this.spinDocketPrinterPort.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.spinDocketPrinterPort.Size = new System.Drawing.Size(71, 20);
        this.spinDocketPrinterPort.TabIndex = 2;
        //
        // spinCashDrawerPort
        //
        this.spinCashDrawerPort.EditValue = new decimal(new int[] {
        0,
        0,
        0,
        0});
        this.spinCashDrawerPort.Location = new System.Drawing.Point(151, 29);
        this.spinCashDrawerPort.Name = "spinCashDrawerPort";
        this.spinCashDrawerPort.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.spinCashDrawerPort.Size = new System.Drawing.Size(71, 20);
        this.spinCashDrawerPort.TabIndex = 0;
        //
        // chkHasEmail
        //
        this.chkHasEmail.EditValue = true;
        this.chkHasEmail.Location = new System.Drawing.Point(54, 16);
        this.chkHasEmail.Name = "chkHasEmail";
        this.chkHasEmail.Properties.Caption = "Email";
        this.chkHasEmail.Properties.ReadOnly = true;
        this.chkHasEmail.Size = new System.Drawing.Size(58, 17);
        this.chkHasEmail.TabIndex = 0;
        //
        // chkHasSMS
        //
        this.chkHasSMS.Location = new System.Drawing.Point(213, 16);
        this.chkHasSMS.Name = "chkHasSMS";
        this.chkHasSMS.Properties.Caption = "SMS";
        this.chkHasSMS.Properties.ReadOnly = true;
        this.chkHasSMS.Size = new System.Drawing.Size(58, 17);
        this.chkHasSMS.TabIndex = 1;
        //
        // chkHasSkype
        //
        this.chkHasSkype.Location = new System.Drawing.Point(372, 16);
        this.chkHasSkype.Name = "chkHasSkype";
        this.chkHasSkype.Properties.Caption = "Skype";
        this.chkHasSkype.Properties.ReadOnly = true;
        this.chkHasSkype.Size = new System.Drawing.Size(58, 17);
        this.chkHasSkype.TabIndex = 2;
        //
        // chkLinkedIn
        //
        this.chkLinkedIn.Location = new System.Drawing.Point(690, 16);
        this.chkLinkedIn.Name = "chkLinkedIn";
        this.chkLinkedIn.Properties.Caption = "LinkedIn";
        this.chkLinkedIn.Properties.ReadOnly = true;
        this.chkLinkedIn.Size = new System.Drawing.Size(73, 17);
        this.chkLinkedIn.TabIndex = 5;
        //
        // chkHasTwitter
        //
        this.chkHasTwitter.Location = new System.Drawing.Point(531, 16);
        this.chkHasTwitter.Name = "chkHasTwitter";
        this.chkHasTwitter.Properties.Caption = "Twitter";
        this.chkHasTwitter.Properties.ReadOnly = true;
        this.chkHasTwitter.Size = new System.Drawing.Size(58, 17);
        this.chkHasTwitter.TabIndex = 4;
        //
        // xtabCustomers
        //
        this.xtabCustomers.Controls.Add(this.label69);
        this.xtabCustomers.Controls.Add(this.txtCustomerNotificationEmails);
        this.xtabCustomers.Controls.Add(this.label68);
        this.xtabCustomers.Controls.Add(this.txtCCEncryptKey);
        this.xtabCustomers.Controls.Add(this.labelControl43);
        this.xtabCustomers.Controls.Add(this.txtCustomerDefaultTab);
        this.xtabCustomers.Controls.Add(this.chkEncryptCC);
        this.xtabCustomers.Controls.Add(this.chkCustomerAutoClose);
        this.xtabCustomers.Controls.Add(this.chkCustomerAutoConfirm);
        this.xtabCustomers.Controls.Add(this.grpCustomer);
        this.xtabCustomers.Controls.Add(this.groupControl9);
        this.xtabCustomers.Controls.Add(this.chkCustomerAutoEdit);
        this.xtabCustomers.Name = "xtabCustomers";
        this.xtabCustomers.Size = new System.Drawing.Size(1035, 318);
        this.xtabCustomers.Text = "Customers";
        //
        // label69
        //
        this.label69.AutoSize = true;
        this.label69.BackColor = System.Drawing.Color.Transparent;
        this.label69.Location = new System.Drawing.Point(34, 214);
        this.label69.Name = "label69";
        this.label69.Size = new System.Drawing.Size(97, 13);
        this.label69.TabIndex = 70;
        this.label69.Text = "Notification Emails:";
        //
        // txtCustomerNotificationEmails
        //
        this.txtCustomerNotificationEmails.Location = new System.Drawing.Point(37, 230);
        this.txtCustomerNotificationEmails.Name = "txtCustomerNotificationEmails";
        this.txtCustomerNotificationEmails.Properties.ReadOnly = true;
        this.txtCustomerNotificationEmails.Size = new System.Drawing.Size(651, 20);
        this.txtCustomerNotificationEmails.TabIndex = 7;
        //
        // label68
        //
        this.label68.AutoSize = true;
        this.label68.BackColor = System.Drawing.Color.Transparent;
        this.label68.Location = new System.Drawing.Point(133, 166);
        this.label68.Name = "label68";
        this.label68.Size = new System.Drawing.Size(86, 13);
        this.label68.TabIndex = 68;
        this.label68.Text = "Encryption Key: ";
        //
        // txtCCEncryptKey
        //
        this.txtCCEncryptKey.Location = new System.Drawing.Point(223, 163);
        this.txtCCEncryptKey.Name = "txtCCEncryptKey";
        this.txtCCEncryptKey.Properties.MaxLength = 50;
        this.txtCCEncryptKey.Properties.ReadOnly = true;
        this.txtCCEncryptKey.Size = new System.Drawing.Size(100, 20);
        this.txtCCEncryptKey.TabIndex = 6;
        //
        // labelControl43
        //
        this.labelControl43.Location = new System.Drawing.Point(535, 108);
        this.labelControl43.Name = "labelControl43";
        this.labelControl43.Size = new System.Drawing.Size(63, 13);
        this.labelControl43.TabIndex = 66;
        this.labelControl43.Text = "Default Tab: ";
        //
        // txtCustomerDefaultTab
        //
        this.txtCustomerDefaultTab.Location = new System.Drawing.Point(604, 104);
        this.txtCustomerDefaultTab.MenuManager = this.barManager;
        this.txtCustomerDefaultTab.Name = "txtCustomerDefaultTab";
        this.txtCustomerDefaultTab.Properties.MaxLength = 50;
        this.txtCustomerDefaultTab.Properties.ReadOnly = true;
        this.txtCustomerDefaultTab.Size = new System.Drawing.Size(179, 20);
        this.txtCustomerDefaultTab.TabIndex = 4;
        this.txtCustomerDefaultTab.ToolTip = "Enter the caption of the tab that should display when the asset detailsform is initially opened.";
        //
        // chkEncryptCC
        //
        this.chkEncryptCC.Location = new System.Drawing.Point(60, 137);
        this.chkEncryptCC.Name = "chkEncryptCC";
        this.chkEncryptCC.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
        this.chkEncryptCC.Properties.Appearance.Options.UseFont = true;
        this.chkEncryptCC.Properties.Caption = "Encrypt Credit Card details";
        this.chkEncryptCC.Properties.FullFocusRect = true;
        this.chkEncryptCC.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkEncryptCC.Properties.ReadOnly = true;
        this.chkEncryptCC.Size = new System.Drawing.Size(178, 20);
        this.chkEncryptCC.TabIndex = 5;
        //
        // chkCustomerAutoClose
        //
        this.chkCustomerAutoClose.Location = new System.Drawing.Point(530, 78);
        this.chkCustomerAutoClose.Name = "chkCustomerAutoClose";
        this.chkCustomerAutoClose.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
        this.chkCustomerAutoClose.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerAutoClose.Properties.Caption = "Auto Close";
        this.chkCustomerAutoClose.Properties.FullFocusRect = true;
        this.chkCustomerAutoClose.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkCustomerAutoClose.Properties.ReadOnly = true;
        this.chkCustomerAutoClose.Size = new System.Drawing.Size(89, 20);
        this.chkCustomerAutoClose.TabIndex = 3;
        //
        // chkCustomerAutoConfirm
        //
        this.chkCustomerAutoConfirm.Location = new System.Drawing.Point(519, 52);
        this.chkCustomerAutoConfirm.Name = "chkCustomerAutoConfirm";
        this.chkCustomerAutoConfirm.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
        this.chkCustomerAutoConfirm.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerAutoConfirm.Properties.Caption = "Auto Confirm";
        this.chkCustomerAutoConfirm.Properties.FullFocusRect = true;
        this.chkCustomerAutoConfirm.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkCustomerAutoConfirm.Properties.ReadOnly = true;
        this.chkCustomerAutoConfirm.Size = new System.Drawing.Size(100, 20);
        this.chkCustomerAutoConfirm.TabIndex = 2;
        //
        // grpCustomer
        //
        this.grpCustomer.Controls.Add(this.chkEnforceCustomerQA);
        this.grpCustomer.Controls.Add(this.label4);
        this.grpCustomer.Controls.Add(this.txtCustomerNum);
        this.grpCustomer.Controls.Add(this.label56);
        this.grpCustomer.Controls.Add(this.dteLastCustomerDate);
        this.grpCustomer.Controls.Add(this.label67);
        this.grpCustomer.Controls.Add(this.txtCustomerPrefix);
        this.grpCustomer.Controls.Add(this.chkAutoCustomerNum);
        this.grpCustomer.Controls.Add(this.lblCustCrud);
        this.grpCustomer.Controls.Add(this.spinCustomerCRUD);
        this.grpCustomer.Location = new System.Drawing.Point(14, 16);
        this.grpCustomer.Name = "grpCustomer";
        this.grpCustomer.Size = new System.Drawing.Size(461, 105);
        this.grpCustomer.TabIndex = 0;
        this.grpCustomer.Text = "Customer Number Control";
        //
        // chkEnforceCustomerQA
        //
        this.chkEnforceCustomerQA.Location = new System.Drawing.Point(299, 78);
        this.chkEnforceCustomerQA.Name = "chkEnforceCustomerQA";
        this.chkEnforceCustomerQA.Properties.Caption = "Enforce QA";
        this.chkEnforceCustomerQA.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkEnforceCustomerQA.Properties.ReadOnly = true;
        this.chkEnforceCustomerQA.Size = new System.Drawing.Size(78, 17);
        this.chkEnforceCustomerQA.TabIndex = 5;
        this.chkEnforceCustomerQA.Visible = false;
        //
        // label4
        //
        this.label4.AutoSize = true;
        this.label4.BackColor = System.Drawing.Color.Transparent;
        this.label4.Location = new System.Drawing.Point(27, 26);
        this.label4.Name = "label4";
        this.label4.Size = new System.Drawing.Size(91, 13);
        this.label4.TabIndex = 48;
        this.label4.Text = "Last Customer #:";
        //
        // txtCustomerNum
        //
        this.txtCustomerNum.Location = new System.Drawing.Point(124, 23);
        this.txtCustomerNum.Name = "txtCustomerNum";
        this.txtCustomerNum.Properties.ReadOnly = true;
        this.txtCustomerNum.Size = new System.Drawing.Size(100, 20);
        this.txtCustomerNum.TabIndex = 0;
        //
        // label56
        //
        this.label56.AutoSize = true;
        this.label56.BackColor = System.Drawing.Color.Transparent;
        this.label56.Location = new System.Drawing.Point(12, 52);
        this.label56.Name = "label56";
        this.label56.Size = new System.Drawing.Size(106, 13);
        this.label56.TabIndex = 50;
        this.label56.Text = "Last Customer Date:";
        //
        // dteLastCustomerDate
        //
        this.dteLastCustomerDate.EditValue = null;
        this.dteLastCustomerDate.Location = new System.Drawing.Point(124, 49);
        this.dteLastCustomerDate.Name = "dteLastCustomerDate";
        this.dteLastCustomerDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
        this.dteLastCustomerDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.dteLastCustomerDate.Properties.ReadOnly = true;
        this.dteLastCustomerDate.Size = new System.Drawing.Size(100, 20);
        this.dteLastCustomerDate.TabIndex = 1;
        //
        // label67
        //
        this.label67.AutoSize = true;
        this.label67.BackColor = System.Drawing.Color.Transparent;
        this.label67.Location = new System.Drawing.Point(266, 53);
        this.label67.Name = "label67";
        this.label67.Size = new System.Drawing.Size(88, 13);
        this.label67.TabIndex = 52;
        this.label67.Text = "Customer Prefix:";
        //
        // txtCustomerPrefix
        //
        this.txtCustomerPrefix.Location = new System.Drawing.Point(361, 50);
        this.txtCustomerPrefix.Name = "txtCustomerPrefix";
        this.txtCustomerPrefix.Properties.MaxLength = 1;
        this.txtCustomerPrefix.Properties.ReadOnly = true;
        this.txtCustomerPrefix.Size = new System.Drawing.Size(23, 20);
        this.txtCustomerPrefix.TabIndex = 4;
        //
        // chkAutoCustomerNum
        //
        this.chkAutoCustomerNum.EditValue = true;
        this.chkAutoCustomerNum.Location = new System.Drawing.Point(64, 76);
        this.chkAutoCustomerNum.Name = "chkAutoCustomerNum";
        this.chkAutoCustomerNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkAutoCustomerNum.Properties.Appearance.Options.UseFont = true;
        this.chkAutoCustomerNum.Properties.Caption = "Auto Customer Number";
        this.chkAutoCustomerNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkAutoCustomerNum.Properties.ReadOnly = true;
        this.chkAutoCustomerNum.Size = new System.Drawing.Size(160, 20);
        this.chkAutoCustomerNum.TabIndex = 2;
        //
        // lblCustCrud
        //
        this.lblCustCrud.AutoSize = true;
        this.lblCustCrud.BackColor = System.Drawing.Color.Transparent;
        this.lblCustCrud.Location = new System.Drawing.Point(273, 27);
        this.lblCustCrud.Name = "lblCustCrud";
        this.lblCustCrud.Size = new System.Drawing.Size(84, 13);
        this.lblCustCrud.TabIndex = 55;
        this.lblCustCrud.Text = "Customer Form:";
        //
        // spinCustomerCRUD
        //
        this.spinCustomerCRUD.EditValue = new decimal(new int[] {
        1,
        0,
        0,
        0});
        this.spinCustomerCRUD.Location = new System.Drawing.Point(361, 23);
        this.spinCustomerCRUD.Name = "spinCustomerCRUD";
        this.spinCustomerCRUD.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.spinCustomerCRUD.Properties.IsFloatValue = false;
        this.spinCustomerCRUD.Properties.Mask.EditMask = "N00";
        this.spinCustomerCRUD.Properties.MaxValue = new decimal(new int[] {
        5,
        0,
        0,
        0});
        this.spinCustomerCRUD.Properties.MinValue = new decimal(new int[] {
        1,
        0,
        0,
        0});
        this.spinCustomerCRUD.Properties.ReadOnly = true;
        this.spinCustomerCRUD.Size = new System.Drawing.Size(38, 20);
        DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
        DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
        DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
        DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
        DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
        toolTipTitleItem1.Text = "Job Form";
        toolTipItem2.LeftIndent = 6;
        toolTipItem2.Text = "Select from the three (3) form layouts provided.\r\n1 = Horizontal\r\n2 = Vertical" +
        "\r\n3 = Compact\r\n4 = No Customer/Client (Asset focus)";
        toolTipTitleItem2.LeftIndent = 6;
        toolTipTitleItem2.Text = "Refer to HELP for details about each job form layout.";
        superToolTip1.Items.Add(toolTipTitleItem1);
        superToolTip1.Items.Add(toolTipItem2);
        superToolTip1.Items.Add(toolTipSeparatorItem1);
        superToolTip1.Items.Add(toolTipTitleItem2);
        this.spinCustomerCRUD.SuperTip = superToolTip1;
        this.spinCustomerCRUD.TabIndex = 3;
        this.spinCustomerCRUD.ToolTip = "1 = Horizontal Work Order Form, 2 = Unused, 3 = Compact Job Form";
        //
        // groupControl9
        //
        this.groupControl9.Controls.Add(this.chkCustomerAutoEmail);
        this.groupControl9.Controls.Add(this.chkCustomerEveryChange);
        this.groupControl9.Controls.Add(this.chkCustomerNotifyCustomer);
        this.groupControl9.Controls.Add(this.chkCustomerNotifySupervisor);
        this.groupControl9.Location = new System.Drawing.Point(836, 16);
        this.groupControl9.Name = "groupControl9";
        this.groupControl9.Size = new System.Drawing.Size(150, 141);
        this.groupControl9.TabIndex = 8;
        this.groupControl9.Text = "Email Settings";
        //
        // chkCustomerAutoEmail
        //
        this.chkCustomerAutoEmail.Location = new System.Drawing.Point(8, 25);
        this.chkCustomerAutoEmail.Name = "chkCustomerAutoEmail";
        this.chkCustomerAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkCustomerAutoEmail.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerAutoEmail.Properties.Caption = "Auto Email";
        this.chkCustomerAutoEmail.Properties.ReadOnly = true;
        this.chkCustomerAutoEmail.Size = new System.Drawing.Size(100, 20);
        this.chkCustomerAutoEmail.TabIndex = 0;
        //
        // chkCustomerEveryChange
        //
        this.chkCustomerEveryChange.Location = new System.Drawing.Point(8, 53);
        this.chkCustomerEveryChange.Name = "chkCustomerEveryChange";
        this.chkCustomerEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkCustomerEveryChange.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerEveryChange.Properties.Caption = "Every Change";
        this.chkCustomerEveryChange.Properties.ReadOnly = true;
        this.chkCustomerEveryChange.Size = new System.Drawing.Size(111, 20);
        this.chkCustomerEveryChange.TabIndex = 1;
        //
        // chkCustomerNotifyCustomer
        //
        this.chkCustomerNotifyCustomer.Location = new System.Drawing.Point(8, 79);
        this.chkCustomerNotifyCustomer.Name = "chkCustomerNotifyCustomer";
        this.chkCustomerNotifyCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkCustomerNotifyCustomer.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerNotifyCustomer.Properties.Caption = "Notify Customer";
        this.chkCustomerNotifyCustomer.Properties.ReadOnly = true;
        this.chkCustomerNotifyCustomer.Size = new System.Drawing.Size(135, 20);
        this.chkCustomerNotifyCustomer.TabIndex = 3;
        //
        // chkCustomerNotifySupervisor
        //
        this.chkCustomerNotifySupervisor.Location = new System.Drawing.Point(8, 108);
        this.chkCustomerNotifySupervisor.Name = "chkCustomerNotifySupervisor";
        this.chkCustomerNotifySupervisor.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkCustomerNotifySupervisor.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerNotifySupervisor.Properties.Caption = "Notify Supervisor";
        this.chkCustomerNotifySupervisor.Properties.ReadOnly = true;
        this.chkCustomerNotifySupervisor.Size = new System.Drawing.Size(135, 20);
        this.chkCustomerNotifySupervisor.TabIndex = 4;
        //
        // chkCustomerAutoEdit
        //
        this.chkCustomerAutoEdit.Location = new System.Drawing.Point(540, 24);
        this.chkCustomerAutoEdit.Name = "chkCustomerAutoEdit";
        this.chkCustomerAutoEdit.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkCustomerAutoEdit.Properties.Appearance.Options.UseFont = true;
        this.chkCustomerAutoEdit.Properties.Caption = "Auto Edit";
        this.chkCustomerAutoEdit.Properties.FullFocusRect = true;
        this.chkCustomerAutoEdit.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkCustomerAutoEdit.Properties.ReadOnly = true;
        this.chkCustomerAutoEdit.Size = new System.Drawing.Size(79, 20);
        this.chkCustomerAutoEdit.TabIndex = 1;
        //
        // xtabDocs
        //
        this.xtabDocs.Controls.Add(this.label62);
        this.xtabDocs.Controls.Add(this.label63);
        this.xtabDocs.Controls.Add(this.txtDocNotificationEmails);
        this.xtabDocs.Controls.Add(this.groupControl1);
        this.xtabDocs.Controls.Add(this.groupControl7);
        this.xtabDocs.Name = "xtabDocs";
        this.xtabDocs.Size = new System.Drawing.Size(1035, 318);
        this.xtabDocs.Text = "Documents";
        //
        // label62
        //
        this.label62.AutoSize = true;
        this.label62.BackColor = System.Drawing.Color.Transparent;
        this.label62.Location = new System.Drawing.Point(33, 253);
        this.label62.Name = "label62";
        this.label62.Size = new System.Drawing.Size(55, 13);
        this.label62.TabIndex = 57;
        this.label62.Text = "Document";
        //
        // label63
        //
        this.label63.AutoSize = true;
        this.label63.BackColor = System.Drawing.Color.Transparent;
        this.label63.Location = new System.Drawing.Point(33, 270);
        this.label63.Name = "label63";
        this.label63.Size = new System.Drawing.Size(100, 13);
        this.label63.TabIndex = 58;
        this.label63.Text = "Notification Emails: ";
        //
        // txtDocNotificationEmails
        //
        this.txtDocNotificationEmails.Location = new System.Drawing.Point(138, 266);
        this.txtDocNotificationEmails.MenuManager = this.barManager;
        this.txtDocNotificationEmails.Name = "txtDocNotificationEmails";
        this.txtDocNotificationEmails.Size = new System.Drawing.Size(352, 20);
        this.txtDocNotificationEmails.TabIndex = 2;
        //
        // groupControl1
        //
        this.groupControl1.Controls.Add(this.chkDeleteFileFromFolder);
        this.groupControl1.Controls.Add(this.label64);
        this.groupControl1.Controls.Add(this.txtLastDocNum);
        this.groupControl1.Controls.Add(this.label65);
        this.groupControl1.Controls.Add(this.dteLastDoc);
        this.groupControl1.Controls.Add(this.label66);
        this.groupControl1.Controls.Add(this.txtDocPrefix);
        this.groupControl1.Controls.Add(this.chkAutoDocNum);
        this.groupControl1.Location = new System.Drawing.Point(36, 13);
        this.groupControl1.Name = "groupControl1";
        this.groupControl1.Size = new System.Drawing.Size(454, 104);
        this.groupControl1.TabIndex = 0;
        this.groupControl1.Text = "Document Control";
        //
        // chkDeleteFileFromFolder
        //
        this.chkDeleteFileFromFolder.EditValue = true;
        this.chkDeleteFileFromFolder.Location = new System.Drawing.Point(54, 78);
        this.chkDeleteFileFromFolder.Name = "chkDeleteFileFromFolder";
        this.chkDeleteFileFromFolder.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkDeleteFileFromFolder.Properties.Appearance.Options.UseFont = true;
        this.chkDeleteFileFromFolder.Properties.Caption = "Delete document from file system folder after saving into database";
        this.chkDeleteFileFromFolder.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Default;
        this.chkDeleteFileFromFolder.Properties.ReadOnly = true;
        this.chkDeleteFileFromFolder.Size = new System.Drawing.Size(349, 17);
        this.chkDeleteFileFromFolder.TabIndex = 4;
        //
        // label64
        //
        this.label64.AutoSize = true;
        this.label64.BackColor = System.Drawing.Color.Transparent;
        this.label64.Location = new System.Drawing.Point(29, 27);
        this.label64.Name = "label64";
        this.label64.Size = new System.Drawing.Size(93, 13);
        this.label64.TabIndex = 48;
        this.label64.Text = "Last Document #:";
        //
        // txtLastDocNum
        //
        this.txtLastDocNum.Location = new System.Drawing.Point(128, 23);
        this.txtLastDocNum.Name = "txtLastDocNum";
        this.txtLastDocNum.Properties.ReadOnly = true;
        this.txtLastDocNum.Size = new System.Drawing.Size(100, 20);
        this.txtLastDocNum.TabIndex = 0;
        //
        // label65
        //
        this.label65.AutoSize = true;
        this.label65.BackColor = System.Drawing.Color.Transparent;
        this.label65.Location = new System.Drawing.Point(11, 53);
        this.label65.Name = "label65";
        this.label65.Size = new System.Drawing.Size(111, 13);
        this.label65.TabIndex = 50;
        this.label65.Text = "Last Document Date: ";
        //
        // dteLastDoc
        //
        this.dteLastDoc.EditValue = null;
        this.dteLastDoc.Location = new System.Drawing.Point(128, 49);
        this.dteLastDoc.Name = "dteLastDoc";
        this.dteLastDoc.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
        this.dteLastDoc.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
        new DevExpress.XtraEditors.Controls.EditorButton()});
        this.dteLastDoc.Properties.ReadOnly = true;
        this.dteLastDoc.Size = new System.Drawing.Size(100, 20);
        this.dteLastDoc.TabIndex = 1;
        //
        // label66
        //
        this.label66.AutoSize = true;
        this.label66.BackColor = System.Drawing.Color.Transparent;
        this.label66.Location = new System.Drawing.Point(241, 52);
        this.label66.Name = "label66";
        this.label66.Size = new System.Drawing.Size(133, 13);
        this.label66.TabIndex = 3;
        this.label66.Text = "Document Number Prefix: ";
        //
        // txtDocPrefix
        //
        this.txtDocPrefix.Location = new System.Drawing.Point(380, 49);
        this.txtDocPrefix.Name = "txtDocPrefix";
        this.txtDocPrefix.Properties.MaxLength = 1;
        this.txtDocPrefix.Properties.ReadOnly = true;
        this.txtDocPrefix.Size = new System.Drawing.Size(23, 20);
        this.txtDocPrefix.TabIndex = 3;
        //
        // chkAutoDocNum
        //
        this.chkAutoDocNum.EditValue = true;
        this.chkAutoDocNum.Location = new System.Drawing.Point(250, 24);
        this.chkAutoDocNum.Name = "chkAutoDocNum";
        this.chkAutoDocNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkAutoDocNum.Properties.Appearance.Options.UseFont = true;
        this.chkAutoDocNum.Properties.Caption = "Auto Document Number";
        this.chkAutoDocNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
        this.chkAutoDocNum.Properties.ReadOnly = true;
        this.chkAutoDocNum.Size = new System.Drawing.Size(145, 17);
        this.chkAutoDocNum.TabIndex = 2;
        //
        // groupControl7
        //
        this.groupControl7.Controls.Add(this.chkDocAutoEmail);
        this.groupControl7.Controls.Add(this.chkDocEveryChange);
        this.groupControl7.Controls.Add(this.chkDocNotifyClient);
        this.groupControl7.Controls.Add(this.chkDocNotifySupervisor);
        this.groupControl7.Location = new System.Drawing.Point(188, 126);
        this.groupControl7.Name = "groupControl7";
        this.groupControl7.Size = new System.Drawing.Size(150, 131);
        this.groupControl7.TabIndex = 1;
        this.groupControl7.Text = "Document Email Settings";
        //
        // chkDocAutoEmail
        //
        this.chkDocAutoEmail.Location = new System.Drawing.Point(8, 25);
        this.chkDocAutoEmail.Name = "chkDocAutoEmail";
        this.chkDocAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkDocAutoEmail.Properties.Appearance.Options.UseFont = true;
        this.chkDocAutoEmail.Properties.Caption = "Auto Email";
        this.chkDocAutoEmail.Properties.ReadOnly = true;
        this.chkDocAutoEmail.Size = new System.Drawing.Size(100, 20);
        this.chkDocAutoEmail.TabIndex = 0;
        //
        // chkDocEveryChange
        //
        this.chkDocEveryChange.Location = new System.Drawing.Point(8, 51);
        this.chkDocEveryChange.Name = "chkDocEveryChange";
        this.chkDocEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkDocEveryChange.Properties.Appearance.Options.UseFont = true;
        this.chkDocEveryChange.Properties.Caption = "Every Change";
        this.chkDocEveryChange.Properties.ReadOnly = true;
        this.chkDocEveryChange.Size = new System.Drawing.Size(111, 20);
        this.chkDocEveryChange.TabIndex = 1;
        //
        // chkDocNotifyClient
        //
        this.chkDocNotifyClient.Location = new System.Drawing.Point(8, 77);
        this.chkDocNotifyClient.Name = "chkDocNotifyClient";
        this.chkDocNotifyClient.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkDocNotifyClient.Properties.Appearance.Options.UseFont = true;
        this.chkDocNotifyClient.Properties.Caption = "Notifiy Client";
        this.chkDocNotifyClient.Properties.ReadOnly = true;
        this.chkDocNotifyClient.Size = new System.Drawing.Size(100, 20);
        this.chkDocNotifyClient.TabIndex = 2;
        //
        // chkDocNotifySupervisor
        //
        this.chkDocNotifySupervisor.Location = new System.Drawing.Point(8, 101);
        this.chkDocNotifySupervisor.Name = "chkDocNotifySupervisor";
        this.chkDocNotifySupervisor.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)(0)); this.chkDocNotifySupervisor.Properties.Appearance.Options.UseFont = true;
        this.chkDocNotifySupervisor.Properties.Caption = "Notify Supervisor";
        this.chkDocNotifySupervisor.Properties.ReadOnly = true;
        this.chkDocNotifySupervisor.Size = new System.Drawing.Size(135, 20);
        this.chkDocNotifySupervisor.TabIndex = 3;
        //
        // xTabEmails
        //
        this.xTabEmails.Appearance.PageClient.BackColor = System.Drawing.Color.White;
        this.xTabEmails.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
        this.xTabEmails.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
        this.xTabEmails.Appearance.PageClient.Options.UseBackColor = true;
        this.xTabEmails.Controls.Add(this.labelControl17);
        this.xTabEmails.Controls.Add(this.labelControl16);
        this.xTabEmails.Controls.Add(this.labelControl15);
        this.xTabEmails.Controls.Add(this.labelControl14);
        this.xTabEmails.Controls.Add(this.labelControl13);
        this.xTabEmails.Controls.Add(this.labelControl25);
        this.xTabEmails.Controls.Add(this.labelControl24);
        this.xTabEmails.Controls.Add(this.labelControl23);
        this.xTabEmails.Controls.Add(this.labelControl12);
        this.xTabEmails.Controls.Add(this.labelControl11);
        this.xTabEmails.Controls.Add(this.labelControl8);
        this.xTabEmails.Controls.Add(this.txtComplianceEmails);
        this.xTabEmails.Controls.Add(this.txtProjectEmails);
        this.xTabEmails.Controls.Add(this.txtEquipmentEmails);
        this.xTabEmails.Controls.Add(this.txtErrorEmails);
        this.xTabEmails.Controls.Add(this.txtSupervisorEmails);
        this.xTabEmails.Controls.Add(this.txtStockPartsEmails);
        this.xTabEmails.Controls.Add(this.txtWorkshopEmails);
        this.xTabEmails.Controls.Add(this.txtJobEmails);
        this.xTabEmails.Controls.Add(this.txtEmployeeEmails);
        this.xTabEmails.Controls.Add(this.txtCustomerEmails);
        this.xTabEmails.Controls.Add(this.txtQuoteEmails);
        this.xTabEmails.Name = "xTabEmails";
        this.xTabEmails.Size = new System.Drawing.Size(1035, 318);
        this.xTabEmails.Text = "System Emails";
        //
        // labelControl17
        //
        this.labelControl17.Location = new System.Drawing.Point(21, 67);
        this.labelControl17.Name = "labelControl17";
        this.labelControl17.Size = new System.Drawing.Size(85, 13);
        this.labelControl17.TabIndex = 1;
        this.labelControl17.Text = "Employee Emails: ";
        //
        // labelControl16
        //
        this.labelControl16.Location = new System.Drawing.Point(19, 222);
        this.labelControl16.Name = "labelControl16";
        this.labelControl16.Size = new System.Drawing.Size(87, 13);
        this.labelControl16.TabIndex = 1;
        this.labelControl16.Text = "Supervisor Emails:";
        //
        // labelControl15
        //
        this.labelControl15.Location = new System.Drawing.Point(12, 196);
        this.labelControl15.Name = "labelControl15";
        this.labelControl15.Size = new System.Drawing.Size(94, 13);
        this.labelControl15.TabIndex = 1;
        this.labelControl15.Text = "Stock/Parts Emails: ";
        //
        // labelControl14
        //
        this.labelControl14.Location = new System.Drawing.Point(19, 248);
        this.labelControl14.Name = "labelControl14";
        this.labelControl14.Size = new System.Drawing.Size(87, 13);
        this.labelControl14.TabIndex = 1;
        this.labelControl14.Text = "Workshop Emails: ";
        //
        // labelControl13
        //
        this.labelControl13.Location = new System.Drawing.Point(50, 118);
        this.labelControl13.Name = "labelControl13";
        this.labelControl13.Size = new System.Drawing.Size(56, 13);
        this.labelControl13.TabIndex = 1;
        this.labelControl13.Text = "Job Emails: ";
        //
        // labelControl25
        //
        this.labelControl25.Location = new System.Drawing.Point(13, 15);
        this.labelControl25.Name = "labelControl25";
        this.labelControl25.Size = new System.Drawing.Size(93, 13);
        this.labelControl25.TabIndex = 1;
        this.labelControl25.Text = "Compliance Emails: ";
        //
        // labelControl24
        //
        this.labelControl24.Location = new System.Drawing.Point(33, 144);
        this.labelControl24.Name = "labelControl24";
        this.labelControl24.Size = new System.Drawing.Size(73, 13);
        this.labelControl24.TabIndex = 1;
        this.labelControl24.Text = "Project Emails: ";
        //
        // labelControl23
        //
        this.labelControl23.Location = new System.Drawing.Point(17, 92);
        this.labelControl23.Name = "labelControl23";
        this.labelControl23.Size = new System.Drawing.Size(89, 13);
        this.labelControl23.TabIndex = 1;
        this.labelControl23.Text = "Equipment Emails: ";
        //
        // labelControl12
        //
        this.labelControl12.Location = new System.Drawing.Point(43, 277);
        this.labelControl12.Name = "labelControl12";
        this.labelControl12.Size = new System.Drawing.Size(63, 13);
        this.labelControl12.TabIndex = 1;
        this.labelControl12.Text = "Error Emails: ";
        this.labelControl12.Visible = false;
        //
        // labelControl11
        //
        this.labelControl11.Location = new System.Drawing.Point(21, 41);
        this.labelControl11.Name = "labelControl11";
        this.labelControl11.Size = new System.Drawing.Size(85, 13);
        this.labelControl11.TabIndex = 1;
        this.labelControl11.Text = "Customer Emails: ";
        //
        // labelControl8
        //
        this.labelControl8.Location = new System.Drawing.Point(37, 170);
        this.labelControl8.Name = "labelControl8";
        this.labelControl8.Size = new System.Drawing.Size(69, 13);
        this.labelControl8.TabIndex = 1;
        this.labelControl8.Text = "Quote Emails: ";
        //
        // txtComplianceEmails
        //
        this.txtComplianceEmails.Location = new System.Drawing.Point(112, 12);
        this.txtComplianceEmails.Name = "txtComplianceEmails";
        this.txtComplianceEmails.Size = new System.Drawing.Size(669, 20);
        this.txtComplianceEmails.TabIndex = 0;
        //
        // txtProjectEmails
        //
        this.txtProjectEmails.Location = new System.Drawing.Point(112, 141);
        this.txtProjectEmails.Name = "txtProjectEmails";
        this.txtProjectEmails.Size = new System.Drawing.Size(669, 20);
        this.txtProjectEmails.TabIndex = 5;
        //
        // txtEquipmentEmails
        //
        this.txtEquipmentEmails.Location = new System.Drawing.Point(112, 89);
        this.txtEquipmentEmails.Name = "txtEquipmentEmails";
        this.txtEquipmentEmails.Size = new System.Drawing.Size(669, 20);
        this.txtEquipmentEmails.TabIndex = 3;
        //
        // txtErrorEmails
        //
        this.txtErrorEmails.Location = new System.Drawing.Point(112, 274);
        this.txtErrorEmails.Name = "txtErrorEmails";
        this.txtErrorEmails.Size = new System.Drawing.Size(669, 20);
        this.txtErrorEmails.TabIndex = 10;
        this.txtErrorEmails.Visible = false;
        //
        // txtSupervisorEmails
        //
        this.txtSupervisorEmails.Location = new System.Drawing.Point(112, 219);
        this.txtSupervisorEmails.Name = "txtSupervisorEmails";
        this.txtSupervisorEmails.Size = new System.Drawing.Size(669, 20);
        this.txtSupervisorEmails.TabIndex = 8;
        //
        // txtStockPartsEmails
        //
        this.txtStockPartsEmails.Location = new System.Drawing.Point(112, 193);
        this.txtStockPartsEmails.Name = "txtStockPartsEmails";
        this.txtStockPartsEmails.Size = new System.Drawing.Size(669, 20);
        this.txtStockPartsEmails.TabIndex = 7;
        //
        // txtWorkshopEmails
        //
        this.txtWorkshopEmails.Location = new System.Drawing.Point(112, 245);
        this.txtWorkshopEmails.Name = "txtWorkshopEmails";
        this.txtWorkshopEmails.Size = new System.Drawing.Size(669, 20);
        this.txtWorkshopEmails.TabIndex = 9;
        //
        // txtJobEmails
        //
        this.txtJobEmails.Location = new System.Drawing.Point(112, 115);
        this.txtJobEmails.Name = "txtJobEmails";
        this.txtJobEmails.Size = new System.Drawing.Size(669, 20);
        this.txtJobEmails.TabIndex = 4;
        //
        // txtEmployeeEmails
        //
        this.txtEmployeeEmails.Location = new System.Drawing.Point(112, 64);
        this.txtEmployeeEmails.Name = "txtEmployeeEmails";
        this.txtEmployeeEmails.Size = new System.Drawing.Size(669, 20);
        this.txtEmployeeEmails.TabIndex = 2;
        //
        // txtCustomerEmails
        //
        this.txtCustomerEmails.Location = new System.Drawing.Point(112, 38);
        this.txtCustomerEmails.Name = "txtCustomerEmails";
        this.txtCustomerEmails.Size = new System.Drawing.Size(669, 20);
        this.txtCustomerEmails.TabIndex = 1;
        //
        // txtQuoteEmails
        //
        this.txtQuoteEmails.Location = new System.Drawing.Point(112, 167);
        this.txtQuoteEmails.Name = "txtQuoteEmails";
        this.txtQuoteEmails.Size = new System.Drawing.Size(669, 20);
        this.txtQuoteEmails.TabIndex = 6;
        //
        // xtabIncidents
        //
        this.xtabIncidents.Controls.Add(this.label57);
        this.xtabIncidents.Controls.Add(this.label58);
        this.xtabIncidents.Controls.Add(this.txtIncidentNotifications);
        this.xtabIncidents.Controls.Add(this.grpIncident);
        this.xtabIncidents.Controls.Add(this.grpIncidentEmails);
        this.xtabIncidents.Name = "xtabIncidents";
        this.xtabIncidents.Size = new System.Drawing.Size(1035, 318);
        this.xtabIncidents.Text = "Incidents";
        //
        // label57
        //
        this.label57.AutoSize = true;
        this.label57.BackColor = System.Drawing.Color.Transparent;
        this.label57.Location = new System.Drawing.Point(24, 275);
        this.label57.Name = "label57";
        this.label57.Size = new System.Drawing.Size(46, 13);
        this.label57.TabIndex = 57;
        this.label57.Text = "Incident";
        //
        // label58
        //
        this.label58.AutoSize = true;
        this.label58.BackColor = System.Drawing.Color.Transparent;
        this.label58.Location = new System.Drawing.Point(24, 292);
        this.label58.Name = "label58";
        this.label58.Size = new System.Drawing.Size(100, 13);
        this.label58.TabIndex = 58;
        this.label58.Text = "Notification Emails: ";
        //
        // txtIncidentNotifications
        //
        this.txtIncidentNotifications.Location = new System.Drawing.Point(129, 288);
        this.txtIncidentNotifications.MenuManager = this.barManager;
        this.txtIncidentNotifications.Name = "txtIncidentNotifications";
        this.txtIncidentNotifications.Size = new System.Drawing.Size(346, 20);
        this.txtIncidentNotifications.TabIndex = 2;
        //
        // grpIncident
        //
        this.grpIncident.Controls.Add(this.label59);
        this.grpIncident.Controls.Add(this.txtLastIncidentNum);
        this.grpIncident.Controls.Add(this.label60);
        this.grpIncident.Controls.Add(this.dteLastIncident);
        this.grpIncident.Controls.Add(this.label61);
        this.grpIncident.Controls.Add(this.txtIncidentPrefix);
        this.grpIncident.Controls.Add(this.chkAutoIncidentNum);
        this.grpIncident.Location = new System.Drawing.Point(21, 17);
        this.grpIncident.Name = "grpIncident";
        this.grpIncident.Size = new System.Drawing.Size(454, 87);
        this.grpIncident.TabIndex = 0;
        this.grpIncident.Text = "Incidents Control";
        //
        // label59
        //
        this.label59.AutoSize = true;
        this.label59.BackColor = System.Drawing.Color.Transparent;
        this.label59.Location = new System.Drawing.Point(29, 29);
        this.label59.Name = "label59";
        this.label59.Size = new System.Drawing.Size(84, 13);
        this.label59.TabIndex = 48;
        this.label59.Text = "Last Incident #:";
        //
        // txtLastIncidentNum
        //
        this.txtLastIncidentNum.Location = new System.Drawing.Point(128, 25);
        this.txtLastIncidentNum.Name = "txtLastIncidentNum";
    }
}
}
