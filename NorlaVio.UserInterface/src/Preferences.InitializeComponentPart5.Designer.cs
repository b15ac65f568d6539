namespace NorlaVio.UserInterface
{
    using System;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;
    using NorlaVio.Presentation.PL;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using DevExpress.LookAndFeel;
    using DevExpress.Utils;
    using DevExpress.Utils.Menu;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraPrinting;
    using NorlaVio.Presentation.PE;
    using DevExpress.XtraBars;


    public partial class Preferences : XtraForm
    {
        /// <summary>
        /// Lays out the incident, inspection, invoice and job controls. The tooltip objects are
        /// created first because the job checkboxes' SuperTips use them.
        /// </summary>
        private void InitializeComponentPart5()
        {
            DevExpress.Utils.SuperToolTip superToolTip40 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem105 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem105 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip41 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem106 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem106 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip42 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem107 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem107 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem51 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem108 = new DevExpress.Utils.ToolTipTitleItem();
            //
            // txtLastIncidentNum
            // 
            this.txtLastIncidentNum.Properties.ReadOnly = true;
            this.txtLastIncidentNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastIncidentNum.TabIndex = 0;
            // 
            // label60
            // 
            this.label60.AutoSize = true;
            this.label60.BackColor = System.Drawing.Color.Transparent;
            this.label60.Location = new System.Drawing.Point(11, 55);
            this.label60.Name = "label60";
            this.label60.Size = new System.Drawing.Size(102, 13);
            this.label60.TabIndex = 50;
            this.label60.Text = "Last Incident Date: ";
            // 
            // dteLastIncident
            // 
            this.dteLastIncident.EditValue = null;
            this.dteLastIncident.Location = new System.Drawing.Point(128, 51);
            this.dteLastIncident.Name = "dteLastIncident";
            this.dteLastIncident.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastIncident.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastIncident.Properties.ReadOnly = true;
            this.dteLastIncident.Size = new System.Drawing.Size(100, 20);
            this.dteLastIncident.TabIndex = 1;
            // 
            // label61
            // 
            this.label61.AutoSize = true;
            this.label61.BackColor = System.Drawing.Color.Transparent;
            this.label61.Location = new System.Drawing.Point(281, 55);
            this.label61.Name = "label61";
            this.label61.Size = new System.Drawing.Size(84, 13);
            this.label61.TabIndex = 52;
            this.label61.Text = "Incident Prefix: ";
            // 
            // txtIncidentPrefix
            // 
            this.txtIncidentPrefix.Location = new System.Drawing.Point(380, 51);
            this.txtIncidentPrefix.Name = "txtIncidentPrefix";
            this.txtIncidentPrefix.Properties.MaxLength = 1;
            this.txtIncidentPrefix.Properties.ReadOnly = true;
            this.txtIncidentPrefix.Size = new System.Drawing.Size(23, 20);
            this.txtIncidentPrefix.TabIndex = 3;
            // 
            // chkAutoIncidentNum
            // 
            this.chkAutoIncidentNum.EditValue = true;
            this.chkAutoIncidentNum.Location = new System.Drawing.Point(250, 26);
            this.chkAutoIncidentNum.Name = "chkAutoIncidentNum";
            this.chkAutoIncidentNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkAutoIncidentNum.Properties.Appearance.Options.UseFont = true;
            this.chkAutoIncidentNum.Properties.Caption = "Auto Incident Number";
            this.chkAutoIncidentNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkAutoIncidentNum.Properties.ReadOnly = true;
            this.chkAutoIncidentNum.Size = new System.Drawing.Size(145, 17);
            this.chkAutoIncidentNum.TabIndex = 2;
            // 
            // grpIncidentEmails
            // 
            this.grpIncidentEmails.Controls.Add(this.chkIncidentAutoEmail);
            this.grpIncidentEmails.Controls.Add(this.chkIncidentEveryChange);
            this.grpIncidentEmails.Controls.Add(this.chkIncidentNotifyClient);
            this.grpIncidentEmails.Controls.Add(this.chkIncidentNotifyCustomer);
            this.grpIncidentEmails.Controls.Add(this.chkIncidentNotifySuper);
            this.grpIncidentEmails.Location = new System.Drawing.Point(173, 120);
            this.grpIncidentEmails.Name = "grpIncidentEmails";
            this.grpIncidentEmails.Size = new System.Drawing.Size(150, 159);
            this.grpIncidentEmails.TabIndex = 1;
            this.grpIncidentEmails.Text = "Incident Email Settings";
            // 
            // chkIncidentAutoEmail
            // 
            this.chkIncidentAutoEmail.Location = new System.Drawing.Point(8, 25);
            this.chkIncidentAutoEmail.Name = "chkIncidentAutoEmail";
            this.chkIncidentAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkIncidentAutoEmail.Properties.Appearance.Options.UseFont = true;
            this.chkIncidentAutoEmail.Properties.Caption = "Auto Email";
            this.chkIncidentAutoEmail.Properties.ReadOnly = true;
            this.chkIncidentAutoEmail.Size = new System.Drawing.Size(100, 20);
            this.chkIncidentAutoEmail.TabIndex = 0;
            // 
            // chkIncidentEveryChange
            // 
            this.chkIncidentEveryChange.Location = new System.Drawing.Point(8, 51);
            this.chkIncidentEveryChange.Name = "chkIncidentEveryChange";
            this.chkIncidentEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkIncidentEveryChange.Properties.Appearance.Options.UseFont = true;
            this.chkIncidentEveryChange.Properties.Caption = "Every Change";
            this.chkIncidentEveryChange.Properties.ReadOnly = true;
            this.chkIncidentEveryChange.Size = new System.Drawing.Size(111, 20);
            this.chkIncidentEveryChange.TabIndex = 1;
            // 
            // chkIncidentNotifyClient
            // 
            this.chkIncidentNotifyClient.Location = new System.Drawing.Point(8, 77);
            this.chkIncidentNotifyClient.Name = "chkIncidentNotifyClient";
            this.chkIncidentNotifyClient.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkIncidentNotifyClient.Properties.Appearance.Options.UseFont = true;
            this.chkIncidentNotifyClient.Properties.Caption = "Notifiy Client";
            this.chkIncidentNotifyClient.Properties.ReadOnly = true;
            this.chkIncidentNotifyClient.Size = new System.Drawing.Size(100, 20);
            this.chkIncidentNotifyClient.TabIndex = 2;
            // 
            // chkIncidentNotifyCustomer
            // 
            this.chkIncidentNotifyCustomer.Location = new System.Drawing.Point(8, 103);
            this.chkIncidentNotifyCustomer.Name = "chkIncidentNotifyCustomer";
            this.chkIncidentNotifyCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkIncidentNotifyCustomer.Properties.Appearance.Options.UseFont = true;
            this.chkIncidentNotifyCustomer.Properties.Caption = "Notify Customer";
            this.chkIncidentNotifyCustomer.Properties.ReadOnly = true;
            this.chkIncidentNotifyCustomer.Size = new System.Drawing.Size(135, 20);
            this.chkIncidentNotifyCustomer.TabIndex = 3;
            // 
            // chkIncidentNotifySuper
            // 
            this.chkIncidentNotifySuper.Location = new System.Drawing.Point(8, 129);
            this.chkIncidentNotifySuper.Name = "chkIncidentNotifySuper";
            this.chkIncidentNotifySuper.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkIncidentNotifySuper.Properties.Appearance.Options.UseFont = true;
            this.chkIncidentNotifySuper.Properties.Caption = "Notify Supervisor";
            this.chkIncidentNotifySuper.Properties.ReadOnly = true;
            this.chkIncidentNotifySuper.Size = new System.Drawing.Size(135, 20);
            this.chkIncidentNotifySuper.TabIndex = 4;
            // 
            // xTabInspections
            // 
            this.xTabInspections.Controls.Add(this.label53);
            this.xTabInspections.Controls.Add(this.label46);
            this.xTabInspections.Controls.Add(this.txtInspectionEmails);
            this.xTabInspections.Controls.Add(this.grpInspections);
            this.xTabInspections.Controls.Add(this.grpInspectionEmails);
            this.xTabInspections.Name = "xTabInspections";
            this.xTabInspections.Size = new System.Drawing.Size(1035, 318);
            this.xTabInspections.Text = "Inspections";
            // 
            // label53
            // 
            this.label53.AutoSize = true;
            this.label53.BackColor = System.Drawing.Color.Transparent;
            this.label53.Location = new System.Drawing.Point(15, 277);
            this.label53.Name = "label53";
            this.label53.Size = new System.Drawing.Size(57, 13);
            this.label53.TabIndex = 51;
            this.label53.Text = "Inspection";
            // 
            // label46
            // 
            this.label46.AutoSize = true;
            this.label46.BackColor = System.Drawing.Color.Transparent;
            this.label46.Location = new System.Drawing.Point(15, 294);
            this.label46.Name = "label46";
            this.label46.Size = new System.Drawing.Size(100, 13);
            this.label46.TabIndex = 51;
            this.label46.Text = "Notification Emails: ";
            // 
            // txtInspectionEmails
            // 
            this.txtInspectionEmails.Location = new System.Drawing.Point(120, 290);
            this.txtInspectionEmails.MenuManager = this.barManager;
            this.txtInspectionEmails.Name = "txtInspectionEmails";
            this.txtInspectionEmails.Size = new System.Drawing.Size(337, 20);
            this.txtInspectionEmails.TabIndex = 2;
            // 
            // grpInspections
            // 
            this.grpInspections.Controls.Add(this.label5);
            this.grpInspections.Controls.Add(this.txtLastInspectionNum);
            this.grpInspections.Controls.Add(this.label6);
            this.grpInspections.Controls.Add(this.dteLastInspection);
            this.grpInspections.Controls.Add(this.label7);
            this.grpInspections.Controls.Add(this.txtInspectionPrefix);
            this.grpInspections.Controls.Add(this.chkAutoInspectionNum);
            this.grpInspections.Location = new System.Drawing.Point(12, 15);
            this.grpInspections.Name = "grpInspections";
            this.grpInspections.Size = new System.Drawing.Size(454, 100);
            this.grpInspections.TabIndex = 0;
            this.grpInspections.Text = "Inspections Control";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.BackColor = System.Drawing.Color.Transparent;
            this.label5.Location = new System.Drawing.Point(29, 27);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(95, 13);
            this.label5.TabIndex = 48;
            this.label5.Text = "Last Inspection #:";
            // 
            // txtLastInspectionNum
            // 
            this.txtLastInspectionNum.Location = new System.Drawing.Point(128, 23);
            this.txtLastInspectionNum.Name = "txtLastInspectionNum";
            this.txtLastInspectionNum.Properties.ReadOnly = true;
            this.txtLastInspectionNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastInspectionNum.TabIndex = 0;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.BackColor = System.Drawing.Color.Transparent;
            this.label6.Location = new System.Drawing.Point(11, 53);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(113, 13);
            this.label6.TabIndex = 50;
            this.label6.Text = "Last Inspection Date: ";
            // 
            // dteLastInspection
            // 
            this.dteLastInspection.EditValue = null;
            this.dteLastInspection.Location = new System.Drawing.Point(128, 49);
            this.dteLastInspection.Name = "dteLastInspection";
            this.dteLastInspection.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastInspection.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastInspection.Properties.ReadOnly = true;
            this.dteLastInspection.Size = new System.Drawing.Size(100, 20);
            this.dteLastInspection.TabIndex = 1;
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.BackColor = System.Drawing.Color.Transparent;
            this.label7.Location = new System.Drawing.Point(281, 53);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(95, 13);
            this.label7.TabIndex = 52;
            this.label7.Text = "Inspection Prefix: ";
            // 
            // txtInspectionPrefix
            // 
            this.txtInspectionPrefix.Location = new System.Drawing.Point(380, 49);
            this.txtInspectionPrefix.Name = "txtInspectionPrefix";
            this.txtInspectionPrefix.Properties.MaxLength = 1;
            this.txtInspectionPrefix.Properties.ReadOnly = true;
            this.txtInspectionPrefix.Size = new System.Drawing.Size(23, 20);
            this.txtInspectionPrefix.TabIndex = 3;
            // 
            // chkAutoInspectionNum
            // 
            this.chkAutoInspectionNum.EditValue = true;
            this.chkAutoInspectionNum.Location = new System.Drawing.Point(250, 24);
            this.chkAutoInspectionNum.Name = "chkAutoInspectionNum";
            this.chkAutoInspectionNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkAutoInspectionNum.Properties.Appearance.Options.UseFont = true;
            this.chkAutoInspectionNum.Properties.Caption = "Auto Inspection Number";
            this.chkAutoInspectionNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkAutoInspectionNum.Properties.ReadOnly = true;
            this.chkAutoInspectionNum.Size = new System.Drawing.Size(145, 17);
            this.chkAutoInspectionNum.TabIndex = 2;
            // 
            // grpInspectionEmails
            // 
            this.grpInspectionEmails.Controls.Add(this.chkInspectAutoEmail);
            this.grpInspectionEmails.Controls.Add(this.chkInspectEveryChange);
            this.grpInspectionEmails.Controls.Add(this.chkInspectNotifyClient);
            this.grpInspectionEmails.Controls.Add(this.chkInspectNotifyCustomer);
            this.grpInspectionEmails.Controls.Add(this.chkInspectNotifySupervisor);
            this.grpInspectionEmails.Location = new System.Drawing.Point(164, 122);
            this.grpInspectionEmails.Name = "grpInspectionEmails";
            this.grpInspectionEmails.Size = new System.Drawing.Size(150, 159);
            this.grpInspectionEmails.TabIndex = 1;
            this.grpInspectionEmails.Text = "Inspection Email Settings";
            // 
            // chkInspectAutoEmail
            // 
            this.chkInspectAutoEmail.Location = new System.Drawing.Point(8, 25);
            this.chkInspectAutoEmail.Name = "chkInspectAutoEmail";
            this.chkInspectAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkInspectAutoEmail.Properties.Appearance.Options.UseFont = true;
            this.chkInspectAutoEmail.Properties.Caption = "Auto Email";
            this.chkInspectAutoEmail.Properties.ReadOnly = true;
            this.chkInspectAutoEmail.Size = new System.Drawing.Size(100, 20);
            this.chkInspectAutoEmail.TabIndex = 0;
            // 
            // chkInspectEveryChange
            // 
            this.chkInspectEveryChange.Location = new System.Drawing.Point(8, 51);
            this.chkInspectEveryChange.Name = "chkInspectEveryChange";
            this.chkInspectEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkInspectEveryChange.Properties.Appearance.Options.UseFont = true;
            this.chkInspectEveryChange.Properties.Caption = "Every Change";
            this.chkInspectEveryChange.Properties.ReadOnly = true;
            this.chkInspectEveryChange.Size = new System.Drawing.Size(111, 20);
            this.chkInspectEveryChange.TabIndex = 1;
            // 
            // chkInspectNotifyClient
            // 
            this.chkInspectNotifyClient.Location = new System.Drawing.Point(8, 77);
            this.chkInspectNotifyClient.Name = "chkInspectNotifyClient";
            this.chkInspectNotifyClient.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkInspectNotifyClient.Properties.Appearance.Options.UseFont = true;
            this.chkInspectNotifyClient.Properties.Caption = "Notifiy Client";
            this.chkInspectNotifyClient.Properties.ReadOnly = true;
            this.chkInspectNotifyClient.Size = new System.Drawing.Size(100, 20);
            this.chkInspectNotifyClient.TabIndex = 2;
            // 
            // chkInspectNotifyCustomer
            // 
            this.chkInspectNotifyCustomer.Location = new System.Drawing.Point(8, 103);
            this.chkInspectNotifyCustomer.Name = "chkInspectNotifyCustomer";
            this.chkInspectNotifyCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkInspectNotifyCustomer.Properties.Appearance.Options.UseFont = true;
            this.chkInspectNotifyCustomer.Properties.Caption = "Notify Customer";
            this.chkInspectNotifyCustomer.Properties.ReadOnly = true;
            this.chkInspectNotifyCustomer.Size = new System.Drawing.Size(135, 20);
            this.chkInspectNotifyCustomer.TabIndex = 3;
            // 
            // chkInspectNotifySupervisor
            // 
            this.chkInspectNotifySupervisor.Location = new System.Drawing.Point(8, 129);
            this.chkInspectNotifySupervisor.Name = "chkInspectNotifySupervisor";
            this.chkInspectNotifySupervisor.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkInspectNotifySupervisor.Properties.Appearance.Options.UseFont = true;
            this.chkInspectNotifySupervisor.Properties.Caption = "Notify Supervisor";
            this.chkInspectNotifySupervisor.Properties.ReadOnly = true;
            this.chkInspectNotifySupervisor.Size = new System.Drawing.Size(135, 20);
            this.chkInspectNotifySupervisor.TabIndex = 4;
            // 
            // xtabInvoices
            // 
            this.xtabInvoices.Controls.Add(this.labelControl34);
            this.xtabInvoices.Controls.Add(this.labelControl33);
            this.xtabInvoices.Controls.Add(this.labelControl32);
            this.xtabInvoices.Controls.Add(this.labelControl30);
            this.xtabInvoices.Controls.Add(this.labelControl29);
            this.xtabInvoices.Controls.Add(this.labelControl28);
            this.xtabInvoices.Controls.Add(this.labelControl27);
            this.xtabInvoices.Controls.Add(this.labelControl26);
            this.xtabInvoices.Controls.Add(this.spinTaxRate);
            this.xtabInvoices.Controls.Add(this.chkInvTax);
            this.xtabInvoices.Controls.Add(this.xcbInvGL);
            this.xtabInvoices.Controls.Add(this.memoReceiptNote);
            this.xtabInvoices.Controls.Add(this.memoInvDisclaimer);
            this.xtabInvoices.Controls.Add(this.memoInvNote);
            this.xtabInvoices.Controls.Add(this.spinInvLimit);
            this.xtabInvoices.Controls.Add(this.txtLastInvDate);
            this.xtabInvoices.Controls.Add(this.txtLastInvoiceNum);
            this.xtabInvoices.Name = "xtabInvoices";
            this.xtabInvoices.Size = new System.Drawing.Size(1035, 318);
            this.xtabInvoices.Text = "Invoices";
            // 
            // labelControl34
            // 
            this.labelControl34.Location = new System.Drawing.Point(305, 177);
            this.labelControl34.Name = "labelControl34";
            this.labelControl34.Size = new System.Drawing.Size(81, 13);
            this.labelControl34.TabIndex = 8;
            this.labelControl34.Text = "Receipt message";
            // 
            // labelControl33
            // 
            this.labelControl33.Location = new System.Drawing.Point(305, 93);
            this.labelControl33.Name = "labelControl33";
            this.labelControl33.Size = new System.Drawing.Size(85, 13);
            this.labelControl33.TabIndex = 8;
            this.labelControl33.Text = "Invoice Disclaimer";
            // 
            // labelControl32
            // 
            this.labelControl32.Location = new System.Drawing.Point(71, 175);
            this.labelControl32.Name = "labelControl32";
            this.labelControl32.Size = new System.Drawing.Size(48, 13);
            this.labelControl32.TabIndex = 8;
            this.labelControl32.Text = "Tax rate: ";
            // 
            // labelControl30
            // 
            this.labelControl30.Location = new System.Drawing.Point(16, 110);
            this.labelControl30.Name = "labelControl30";
            this.labelControl30.Size = new System.Drawing.Size(103, 13);
            this.labelControl30.TabIndex = 8;
            this.labelControl30.Text = "Default G/L Account: ";
            // 
            // labelControl29
            // 
            this.labelControl29.Location = new System.Drawing.Point(28, 75);
            this.labelControl29.Name = "labelControl29";
            this.labelControl29.Size = new System.Drawing.Size(91, 13);
            this.labelControl29.TabIndex = 8;
            this.labelControl29.Text = "Last Invoice Date: ";
            // 
            // labelControl28
            // 
            this.labelControl28.Location = new System.Drawing.Point(306, 8);
            this.labelControl28.Name = "labelControl28";
            this.labelControl28.Size = new System.Drawing.Size(106, 13);
            this.labelControl28.TabIndex = 8;
            this.labelControl28.Text = "Default Invoice Note: ";
            // 
            // labelControl27
            // 
            this.labelControl27.Location = new System.Drawing.Point(30, 29);
            this.labelControl27.Name = "labelControl27";
            this.labelControl27.Size = new System.Drawing.Size(89, 13);
            this.labelControl27.TabIndex = 8;
            this.labelControl27.Text = "Last Invoice Limit: ";
            // 
            // labelControl26
            // 
            this.labelControl26.Location = new System.Drawing.Point(14, 52);
            this.labelControl26.Name = "labelControl26";
            this.labelControl26.Size = new System.Drawing.Size(105, 13);
            this.labelControl26.TabIndex = 8;
            this.labelControl26.Text = "Last Invoice Number: ";
            // 
            // spinTaxRate
            // 
            this.spinTaxRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinTaxRate.Location = new System.Drawing.Point(125, 172);
            this.spinTaxRate.Name = "spinTaxRate";
            this.spinTaxRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTaxRate.Properties.Mask.EditMask = "p";
            this.spinTaxRate.Size = new System.Drawing.Size(67, 20);
            this.spinTaxRate.TabIndex = 5;
            // 
            // chkInvTax
            // 
            this.chkInvTax.Location = new System.Drawing.Point(123, 148);
            this.chkInvTax.Name = "chkInvTax";
            this.chkInvTax.Properties.Caption = "Include Tax?";
            this.chkInvTax.Size = new System.Drawing.Size(93, 17);
            this.chkInvTax.TabIndex = 4;
            // 
            // xcbInvGL
            // 
            this.xcbInvGL.Location = new System.Drawing.Point(125, 107);
            this.xcbInvGL.Name = "xcbInvGL";
            this.xcbInvGL.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbInvGL.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "GL Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "GL Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbInvGL.Properties.DataSource = this.bsGLCodes;
            this.xcbInvGL.Properties.DisplayMember = "GLDescrip";
            this.xcbInvGL.Properties.NullText = "";
            this.xcbInvGL.Properties.ValueMember = "ID";
            this.xcbInvGL.Size = new System.Drawing.Size(171, 20);
            this.xcbInvGL.TabIndex = 3;
            // 
            // bsGLCodes
            // 
            this.bsGLCodes.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // memoReceiptNote
            // 
            this.memoReceiptNote.Location = new System.Drawing.Point(302, 194);
            this.memoReceiptNote.Name = "memoReceiptNote";
            this.memoReceiptNote.Size = new System.Drawing.Size(603, 60);
            this.memoReceiptNote.TabIndex = 9;
            this.memoReceiptNote.UseOptimizedRendering = true;
            // 
            // memoInvDisclaimer
            // 
            this.memoInvDisclaimer.Location = new System.Drawing.Point(302, 110);
            this.memoInvDisclaimer.Name = "memoInvDisclaimer";
            this.memoInvDisclaimer.Size = new System.Drawing.Size(603, 60);
            this.memoInvDisclaimer.TabIndex = 8;
            this.memoInvDisclaimer.UseOptimizedRendering = true;
            // 
            // memoInvNote
            // 
            this.memoInvNote.Location = new System.Drawing.Point(302, 26);
            this.memoInvNote.Name = "memoInvNote";
            this.memoInvNote.Size = new System.Drawing.Size(603, 60);
            this.memoInvNote.TabIndex = 7;
            this.memoInvNote.UseOptimizedRendering = true;
            // 
            // spinInvLimit
            // 
            this.spinInvLimit.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinInvLimit.Location = new System.Drawing.Point(125, 26);
            this.spinInvLimit.Name = "spinInvLimit";
            this.spinInvLimit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinInvLimit.Size = new System.Drawing.Size(100, 20);
            this.spinInvLimit.TabIndex = 0;
            this.spinInvLimit.EditValueChanged += new System.EventHandler(this.spinInvLimit_EditValueChanged);
            // 
            // txtLastInvDate
            // 
            this.txtLastInvDate.Location = new System.Drawing.Point(125, 72);
            this.txtLastInvDate.Name = "txtLastInvDate";
            this.txtLastInvDate.Size = new System.Drawing.Size(100, 20);
            this.txtLastInvDate.TabIndex = 1;
            // 
            // txtLastInvoiceNum
            // 
            this.txtLastInvoiceNum.Location = new System.Drawing.Point(125, 49);
            this.txtLastInvoiceNum.Name = "txtLastInvoiceNum";
            this.txtLastInvoiceNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastInvoiceNum.TabIndex = 1;
            // 
            // xTabJobs
            // 
            this.xTabJobs.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xTabJobs.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
            this.xTabJobs.Appearance.PageClient.ForeColor = System.Drawing.SystemColors.ControlText;
            this.xTabJobs.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabJobs.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabJobs.Appearance.PageClient.Options.UseForeColor = true;
            this.xTabJobs.AutoScroll = true;
            this.xTabJobs.Controls.Add(this.chkSWMS);
            this.xTabJobs.Controls.Add(this.labelControl41);
            this.xTabJobs.Controls.Add(this.txtJobDefaultTab);
            this.xTabJobs.Controls.Add(this.label2);
            this.xTabJobs.Controls.Add(this.labelControl31);
            this.xTabJobs.Controls.Add(this.memoJobConditions);
            this.xTabJobs.Controls.Add(this.chkPartStocks);
            this.xTabJobs.Controls.Add(this.chkEnforcePartPOs);
            this.xTabJobs.Controls.Add(this.chkUnifyInspectionJobs);
            this.xTabJobs.Controls.Add(this.grpRate);
            this.xTabJobs.Controls.Add(this.grpJobControl);
            this.xTabJobs.Controls.Add(this.groupControl6);
            this.xTabJobs.Controls.Add(this.grpEmail);
            this.xTabJobs.Controls.Add(this.goodsTimeLabel);
            this.xTabJobs.Controls.Add(this.spinGoodsTime);
            this.xTabJobs.Controls.Add(this.chkTaskUpdatesJob);
            this.xTabJobs.Controls.Add(this.updateUserLabel);
            this.xTabJobs.Controls.Add(this.updateUserTextEdit);
            this.xTabJobs.Controls.Add(this.updatedLabel);
            this.xTabJobs.Controls.Add(this.updatedDateEdit);
            this.xTabJobs.Controls.Add(this.xcbNewJobStatus);
            this.xTabJobs.Name = "xTabJobs";
            this.xTabJobs.Size = new System.Drawing.Size(1035, 320);
            this.xTabJobs.Text = "Jobs";
            // 
            // chkSWMS
            // 
            this.chkSWMS.Location = new System.Drawing.Point(711, 160);
            this.chkSWMS.Name = "chkSWMS";
            this.chkSWMS.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkSWMS.Properties.Appearance.Options.UseFont = true;
            this.chkSWMS.Properties.Caption = "Use SWMS";
            this.chkSWMS.Properties.FullFocusRect = true;
            this.chkSWMS.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkSWMS.Properties.ReadOnly = true;
            this.chkSWMS.Size = new System.Drawing.Size(92, 20);
            toolTipTitleItem105.Text = "Use SWMS";
            toolTipItem105.LeftIndent = 6;
            toolTipItem105.Text = "Links Safe Work Method Statements to Jobs when the Job Type indicates that an SWM" +
    "S is required.";
            superToolTip40.Items.Add(toolTipTitleItem105);
            superToolTip40.Items.Add(toolTipItem105);
            this.chkSWMS.SuperTip = superToolTip40;
            this.chkSWMS.TabIndex = 59;
            // 
            // labelControl41
            // 
            this.labelControl41.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl41.Location = new System.Drawing.Point(592, 217);
            this.labelControl41.Name = "labelControl41";
            this.labelControl41.Size = new System.Drawing.Size(75, 16);
            this.labelControl41.TabIndex = 58;
            this.labelControl41.Text = "Default Tab: ";
            // 
            // txtJobDefaultTab
            // 
            this.txtJobDefaultTab.Location = new System.Drawing.Point(671, 214);
            this.txtJobDefaultTab.MenuManager = this.barManager;
            this.txtJobDefaultTab.Name = "txtJobDefaultTab";
            this.txtJobDefaultTab.Properties.MaxLength = 50;
            this.txtJobDefaultTab.Properties.ReadOnly = true;
            this.txtJobDefaultTab.Size = new System.Drawing.Size(179, 20);
            this.txtJobDefaultTab.TabIndex = 10;
            this.txtJobDefaultTab.ToolTip = "Enter the caption of the tab that should display when the asset detailsform is in" +
    "itially opened.";
            // 
            // labelControl31
            // 
            this.labelControl31.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl31.Location = new System.Drawing.Point(6, 228);
            this.labelControl31.Name = "labelControl31";
            this.labelControl31.Size = new System.Drawing.Size(136, 16);
            this.labelControl31.TabIndex = 55;
            this.labelControl31.Text = "Job Terms && Conditions";
            // 
            // memoJobConditions
            // 
            this.memoJobConditions.Location = new System.Drawing.Point(6, 248);
            this.memoJobConditions.Name = "memoJobConditions";
            this.memoJobConditions.Size = new System.Drawing.Size(661, 60);
            this.memoJobConditions.TabIndex = 11;
            this.memoJobConditions.UseOptimizedRendering = true;
            // 
            // chkPartStocks
            // 
            this.chkPartStocks.Location = new System.Drawing.Point(599, 136);
            this.chkPartStocks.Name = "chkPartStocks";
            this.chkPartStocks.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkPartStocks.Properties.Appearance.Options.UseFont = true;
            this.chkPartStocks.Properties.Caption = "Check stock levels of job parts";
            this.chkPartStocks.Properties.FullFocusRect = true;
            this.chkPartStocks.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkPartStocks.Properties.ReadOnly = true;
            this.chkPartStocks.Size = new System.Drawing.Size(203, 20);
            toolTipTitleItem106.Text = "Check stock level for job parts";
            toolTipItem106.LeftIndent = 6;
            toolTipItem106.Text = "Works with \"Enforce job parts purchasing\" by checking current stock levels for jo" +
    "b parts and only prompts to raise Purchase Order/s if stock levels are below the" +
    " quantity required to complete the job.";
            superToolTip41.Items.Add(toolTipTitleItem106);
            superToolTip41.Items.Add(toolTipItem106);
            this.chkPartStocks.SuperTip = superToolTip41;
            this.chkPartStocks.TabIndex = 8;
            this.chkPartStocks.Visible = false;
            // 
            // chkEnforcePartPOs
            // 
            this.chkEnforcePartPOs.Location = new System.Drawing.Point(608, 110);
            this.chkEnforcePartPOs.Name = "chkEnforcePartPOs";
            this.chkEnforcePartPOs.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkEnforcePartPOs.Properties.Appearance.Options.UseFont = true;
            this.chkEnforcePartPOs.Properties.Caption = "Enforce job parts purchasing";
            this.chkEnforcePartPOs.Properties.FullFocusRect = true;
            this.chkEnforcePartPOs.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkEnforcePartPOs.Properties.ReadOnly = true;
            this.chkEnforcePartPOs.Size = new System.Drawing.Size(194, 20);
            toolTipTitleItem107.Text = "Enforce job parts purchasing";
            toolTipItem107.LeftIndent = 6;
            toolTipItem107.Text = "Enforces the raising of Purchase Orders for parts required to complete a job.";
            toolTipTitleItem108.LeftIndent = 6;
            toolTipTitleItem108.Text = "Turn OFF if you are not using Stock Control";
            superToolTip42.Items.Add(toolTipTitleItem107);
            superToolTip42.Items.Add(toolTipItem107);
            superToolTip42.Items.Add(toolTipSeparatorItem51);
            superToolTip42.Items.Add(toolTipTitleItem108);
            this.chkEnforcePartPOs.SuperTip = superToolTip42;
            this.chkEnforcePartPOs.TabIndex = 7;
            this.chkEnforcePartPOs.CheckedChanged += new System.EventHandler(this.chkEnforcePartPOs_CheckedChanged);
            // 
            // chkUnifyInspectionJobs
            // 
            this.chkUnifyInspectionJobs.Location = new System.Drawing.Point(588, 85);
            this.chkUnifyInspectionJobs.Name = "chkUnifyInspectionJobs";
            this.chkUnifyInspectionJobs.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkUnifyInspectionJobs.Properties.Appearance.Options.UseFont = true;
            this.chkUnifyInspectionJobs.Properties.Caption = "Unify Inspection tasks to one job";
            this.chkUnifyInspectionJobs.Properties.FullFocusRect = true;
            this.chkUnifyInspectionJobs.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkUnifyInspectionJobs.Properties.ReadOnly = true;
            this.chkUnifyInspectionJobs.Size = new System.Drawing.Size(214, 20);
            this.chkUnifyInspectionJobs.TabIndex = 6;
            // 
            // grpRate
            // 
            this.grpRate.Controls.Add(this.chkRoundHours);
            this.grpRate.Controls.Add(this.defaultRateLabel);
            this.grpRate.Controls.Add(this.spinDefaultRate);
            this.grpRate.Controls.Add(this.billingIntervalLabel);
            this.grpRate.Controls.Add(this.spinBillingInterval);
            this.grpRate.Location = new System.Drawing.Point(6, 116);
            this.grpRate.Name = "grpRate";
            this.grpRate.Size = new System.Drawing.Size(207, 100);
            this.grpRate.TabIndex = 1;
            this.grpRate.Text = "Rates";
            // 
            // chkRoundHours
            // 
            this.chkRoundHours.Location = new System.Drawing.Point(25, 67);
            this.chkRoundHours.Name = "chkRoundHours";
            this.chkRoundHours.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkRoundHours.Properties.Appearance.Options.UseFont = true;
            this.chkRoundHours.Properties.Caption = "Round Hours";
            this.chkRoundHours.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkRoundHours.Properties.ReadOnly = true;
            this.chkRoundHours.Size = new System.Drawing.Size(100, 20);
            this.chkRoundHours.TabIndex = 2;
            // 
            // spinDefaultRate
            // 
            this.spinDefaultRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinDefaultRate.Location = new System.Drawing.Point(110, 23);
            this.spinDefaultRate.Name = "spinDefaultRate";
            this.spinDefaultRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDefaultRate.Properties.Mask.EditMask = "c";
            this.spinDefaultRate.Properties.ReadOnly = true;
            this.spinDefaultRate.Size = new System.Drawing.Size(80, 20);
            this.spinDefaultRate.TabIndex = 0;
            // 
            // spinBillingInterval
            // 
            this.spinBillingInterval.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinBillingInterval.Location = new System.Drawing.Point(110, 46);
            this.spinBillingInterval.Name = "spinBillingInterval";
            this.spinBillingInterval.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinBillingInterval.Properties.MaxValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinBillingInterval.Properties.ReadOnly = true;
            this.spinBillingInterval.Size = new System.Drawing.Size(51, 20);
            this.spinBillingInterval.TabIndex = 1;
            this.spinBillingInterval.ToolTip = "0=No Rounding,  1=1/4 Hr,  2=1/2 hr,  3=3/4 hr,  4=hourly";
            // 
            // grpJobControl
            // 
            this.grpJobControl.Controls.Add(this.chkJobIsTask);
            this.grpJobControl.Controls.Add(this.lastJobNumLabel);
            this.grpJobControl.Controls.Add(this.txtLastJobNum);
            this.grpJobControl.Controls.Add(this.lastJobDateLabel);
            this.grpJobControl.Controls.Add(this.dteLastJobDate);
            this.grpJobControl.Controls.Add(this.jobPrefixLabel);
            this.grpJobControl.Controls.Add(this.txtJobPrefix);
            this.grpJobControl.Controls.Add(this.chkAutoJobNum);
            this.grpJobControl.Controls.Add(this.jobFormLabel);
            this.grpJobControl.Controls.Add(this.spinJobForm);
            this.grpJobControl.Location = new System.Drawing.Point(6, 7);
            this.grpJobControl.Name = "grpJobControl";
            this.grpJobControl.Size = new System.Drawing.Size(379, 105);
            this.grpJobControl.TabIndex = 0;
            this.grpJobControl.Text = "Job Number Control";
            // 
            // chkJobIsTask
            // 
            this.chkJobIsTask.Location = new System.Drawing.Point(253, 77);
            this.chkJobIsTask.Name = "chkJobIsTask";
            this.chkJobIsTask.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkJobIsTask.Properties.Appearance.Options.UseFont = true;
            this.chkJobIsTask.Properties.Caption = "Job is Task";
            this.chkJobIsTask.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkJobIsTask.Properties.ReadOnly = true;
            this.chkJobIsTask.Size = new System.Drawing.Size(94, 20);
            this.chkJobIsTask.TabIndex = 5;
            this.chkJobIsTask.ToolTip = "Treats the job as the task and reduces the need for task specific information.";
            this.chkJobIsTask.Visible = false;
            // 
            // txtLastJobNum
            // 
            this.txtLastJobNum.Location = new System.Drawing.Point(124, 23);
            this.txtLastJobNum.Name = "txtLastJobNum";
            this.txtLastJobNum.Properties.ReadOnly = true;
            this.txtLastJobNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastJobNum.TabIndex = 0;
            // 
            // dteLastJobDate
            // 
            this.dteLastJobDate.EditValue = null;
            this.dteLastJobDate.Location = new System.Drawing.Point(124, 49);
            this.dteLastJobDate.Name = "dteLastJobDate";
            this.dteLastJobDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastJobDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastJobDate.Properties.ReadOnly = true;
            this.dteLastJobDate.Size = new System.Drawing.Size(100, 20);
            this.dteLastJobDate.TabIndex = 1;
            // 
            // txtJobPrefix
            // 
            this.txtJobPrefix.Location = new System.Drawing.Point(331, 49);
            this.txtJobPrefix.Name = "txtJobPrefix";
            this.txtJobPrefix.Properties.MaxLength = 1;
            this.txtJobPrefix.Properties.ReadOnly = true;
            this.txtJobPrefix.Size = new System.Drawing.Size(23, 20);
            this.txtJobPrefix.TabIndex = 4;
            // 
            // chkAutoJobNum
            // 
            this.chkAutoJobNum.EditValue = true;
            this.chkAutoJobNum.Location = new System.Drawing.Point(39, 74);
            this.chkAutoJobNum.Name = "chkAutoJobNum";
            this.chkAutoJobNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.chkAutoJobNum.Properties.Appearance.Options.UseFont = true;
            this.chkAutoJobNum.Properties.Caption = "Auto Job Number";
            this.chkAutoJobNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkAutoJobNum.Properties.ReadOnly = true;
            this.chkAutoJobNum.Size = new System.Drawing.Size(100, 20);
            this.chkAutoJobNum.TabIndex = 2;
            // 
            // spinJobForm
            // 
            this.spinJobForm.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinJobForm.Location = new System.Drawing.Point(331, 23);
            this.spinJobForm.Name = "spinJobForm";
            this.spinJobForm.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJobForm.Properties.IsFloatValue = false;
            this.spinJobForm.Properties.Mask.EditMask = "N00";
        }
    }
}
