using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraEditors.Controls;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using NorlaVio.BusinessEntities;
using NorlaVio.Presentation;
using BrideRa.BusinessTier.BusinessEntities;
using BrideRa.BusinessTier.BusinessLogicLayer;
using DevExpress.XtraGrid.Views.Base;



namespace NorlaVio.UserInterface
{
    public partial class BaseJob : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Sets up layout, bindings and click handlers for the job form. Each drop-down starts
        /// read-only, uses "ID" as its value, and shows blank when empty.
        /// </summary>
        private void InitializeComponentPart3()
        {
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BaseJob));
			DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem7 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem8 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem6 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTip7 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem9 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem7 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.SuperToolTip superToolTip8 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem8 = new DevExpress.Utils.ToolTipItem();
			toolTipTitleItem1.Text = "Location\r\n";
			toolTipItem1.LeftIndent = 6;
			toolTipItem1.Text = "The location of the current job. (As opposed to the locaton of the asset being w" +
    "orked on, or the location of the customer)";
			toolTipTitleItem2.LeftIndent = 6;
			toolTipTitleItem2.Text = "May be ignored";
			superToolTip1.Items.Add(toolTipTitleItem1);
			superToolTip1.Items.Add(toolTipItem1);
			superToolTip1.Items.Add(toolTipSeparatorItem1);
			superToolTip1.Items.Add(toolTipTitleItem2);
			this.xcbJobLocations.SuperTip = superToolTip1;
			this.xcbJobLocations.TabIndex = 4;
			// 
			// bsLocations
			// 
			this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
			// 
			// label21
			// 
			this.label21.BackColor = System.Drawing.Color.Transparent;
			this.label21.Location = new System.Drawing.Point(26, 76);
			this.label21.Name = "label21";
			this.label21.Size = new System.Drawing.Size(47, 17);
			this.label21.TabIndex = 9;
			this.label21.Text = "Cause: ";
			this.label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// xcbCause
			// 
			this.xcbCause.Location = new System.Drawing.Point(75, 74);
			this.xcbCause.Name = "xcbCause";
			this.xcbCause.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbCause.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbCause.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbCause.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CauseCode", "Cause Code", 60, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CauseID", "Cause ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
			this.xcbCause.Properties.DataSource = this.bsJobCauses;
			this.xcbCause.Properties.DisplayMember = "Description";
			this.xcbCause.Properties.DropDownRows = 10;
			this.xcbCause.Properties.NullText = "";
			this.xcbCause.Properties.PopupWidth = 250;
			this.xcbCause.Properties.ReadOnly = true;
			this.xcbCause.Properties.ValueMember = "ID";
			this.xcbCause.Size = new System.Drawing.Size(179, 20);
			toolTipTitleItem3.Text = "Cause";
			toolTipItem2.LeftIndent = 6;
			toolTipItem2.Text = "Select from a list.\r\nThe cause for the current job being raised.";
			toolTipTitleItem4.LeftIndent = 6;
			toolTipTitleItem4.Text = "May be ignored";
			superToolTip2.Items.Add(toolTipTitleItem3);
			superToolTip2.Items.Add(toolTipItem2);
			superToolTip2.Items.Add(toolTipSeparatorItem2);
			superToolTip2.Items.Add(toolTipTitleItem4);
			this.xcbCause.SuperTip = superToolTip2;
			this.xcbCause.TabIndex = 2;
			// 
			// bsJobCauses
			// 
			this.bsJobCauses.DataSource = typeof(NorlaVio.BusinessEntities.JobCauses);
			// 
			// xcbChargeType
			// 
			this.xcbChargeType.Location = new System.Drawing.Point(75, 28);
			this.xcbChargeType.Name = "xcbChargeType";
			this.xcbChargeType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbChargeType.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbChargeType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbChargeType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ChargeDescrip", "Charge Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Chargeable", "Chargeable", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbChargeType.Properties.DataSource = this.bsChargeTypes;
			this.xcbChargeType.Properties.DisplayMember = "Name";
			this.xcbChargeType.Properties.DropDownRows = 15;
			this.xcbChargeType.Properties.NullText = "";
			this.xcbChargeType.Properties.PopupWidth = 250;
			this.xcbChargeType.Properties.ReadOnly = true;
			this.xcbChargeType.Properties.ValueMember = "ID";
			this.xcbChargeType.Size = new System.Drawing.Size(179, 20);
			toolTipTitleItem5.Text = "Charge\r\n";
			toolTipItem3.LeftIndent = 6;
			toolTipItem3.Text = "Pick from list.\r\nThis field indicates whether this job is chargeable (or some ot" +
    "her setting) to the client .\r\n";
			superToolTip3.Items.Add(toolTipTitleItem5);
			superToolTip3.Items.Add(toolTipItem3);
			this.xcbChargeType.SuperTip = superToolTip3;
			this.xcbChargeType.TabIndex = 1;
			// 
			// bsChargeTypes
			// 
			this.bsChargeTypes.DataSource = typeof(NorlaVio.BusinessEntities.ChargeType);
			// 
			// xcbResponse
			// 
			this.xcbResponse.Location = new System.Drawing.Point(75, 5);
			this.xcbResponse.Name = "xcbResponse";
			this.xcbResponse.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbResponse.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbResponse.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbResponse.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseName", "Response", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseDuration", "Duration", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseTag", "Tag", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ResponseID", "ResponseID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
			this.xcbResponse.Properties.DataSource = this.bsResponses;
			this.xcbResponse.Properties.DisplayMember = "ResponseName";
			this.xcbResponse.Properties.DropDownRows = 15;
			this.xcbResponse.Properties.NullText = "";
			this.xcbResponse.Properties.PopupWidth = 250;
			this.xcbResponse.Properties.ReadOnly = true;
			this.xcbResponse.Properties.ValueMember = "ID";
			this.xcbResponse.Size = new System.Drawing.Size(179, 20);
			toolTipTitleItem6.Text = "Priority\r\n";
			toolTipItem4.LeftIndent = 6;
			toolTipItem4.Text = "Pick from list.\r\nThis field indicates the current priority that has been applied" +
    " to this job";
			superToolTip4.Items.Add(toolTipTitleItem6);
			superToolTip4.Items.Add(toolTipItem4);
			this.xcbResponse.SuperTip = superToolTip4;
			this.xcbResponse.TabIndex = 0;
			// 
			// bsResponses
			// 
			this.bsResponses.DataSource = typeof(NorlaVio.BusinessEntities.JobResponse);
			// 
			// label8
			// 
			this.label8.BackColor = System.Drawing.Color.Transparent;
			this.label8.Location = new System.Drawing.Point(0, 53);
			this.label8.Name = "label8";
			this.label8.Size = new System.Drawing.Size(73, 17);
			this.label8.TabIndex = 6;
			this.label8.Text = "Failure Mode: ";
			this.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// label7
			// 
			this.label7.BackColor = System.Drawing.Color.Transparent;
			this.label7.Location = new System.Drawing.Point(26, 31);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(47, 17);
			this.label7.TabIndex = 5;
			this.label7.Text = "Charge: ";
			this.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// label6
			// 
			this.label6.BackColor = System.Drawing.Color.Transparent;
			this.label6.Location = new System.Drawing.Point(24, 8);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(49, 18);
			this.label6.TabIndex = 4;
			this.label6.Text = "Priority: ";
			this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// xcbSatisfaction
			// 
			this.xcbSatisfaction.Location = new System.Drawing.Point(75, 74);
			this.xcbSatisfaction.Name = "xcbSatisfaction";
			this.xcbSatisfaction.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbSatisfaction.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbSatisfaction.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbSatisfaction.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Points", "Points", 25, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SatisfactionID", "SatisfactionID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
			this.xcbSatisfaction.Properties.DataSource = this.bsJobCauses;
			this.xcbSatisfaction.Properties.DisplayMember = "Description";
			this.xcbSatisfaction.Properties.DropDownRows = 5;
			this.xcbSatisfaction.Properties.NullText = "";
			this.xcbSatisfaction.Properties.PopupWidth = 200;
			this.xcbSatisfaction.Properties.ReadOnly = true;
			this.xcbSatisfaction.Properties.ValueMember = "ID";
			this.xcbSatisfaction.Size = new System.Drawing.Size(179, 20);
			toolTipTitleItem7.Text = "Satisfaction\r\n";
			toolTipItem5.LeftIndent = 6;
			superToolTip5.Items.Add(toolTipTitleItem7);
			superToolTip5.Items.Add(toolTipItem5);
			this.xcbSatisfaction.SuperTip = superToolTip5;
			this.xcbSatisfaction.TabIndex = 3;
			this.xcbSatisfaction.Visible = false;
			// 
			// panelCustomer
			// 
			this.panelCustomer.Appearance.BackColor = System.Drawing.Color.White;
			this.panelCustomer.Appearance.BackColor2 = System.Drawing.Color.CornflowerBlue;
			this.panelCustomer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.panelCustomer.Appearance.Options.UseBackColor = true;
			this.panelCustomer.Controls.Add(this.btnSiteMap);
			this.panelCustomer.Controls.Add(this.btnEmail);
			this.panelCustomer.Controls.Add(this.btnCustomerSMS);
			this.panelCustomer.Controls.Add(this.btnCustomerSkype);
			this.panelCustomer.Controls.Add(this.btnCustomer);
			this.panelCustomer.Controls.Add(this.memoAddress);
			this.panelCustomer.Controls.Add(this.label18);
			this.panelCustomer.Controls.Add(this.label19);
			this.panelCustomer.Controls.Add(this.txtCustOrderNum);
			this.panelCustomer.Controls.Add(this.txtCustomerContact);
			this.panelCustomer.Controls.Add(this.label14);
			this.panelCustomer.Controls.Add(this.xcbCustomer);
			this.panelCustomer.Location = new System.Drawing.Point(355, 38);
			this.panelCustomer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.panelCustomer.LookAndFeel.UseDefaultLookAndFeel = false;
			this.panelCustomer.Name = "panelCustomer";
			this.panelCustomer.Size = new System.Drawing.Size(289, 146);
			this.panelCustomer.TabIndex = 32;
			// 
			// btnSiteMap
			// 
			this.btnSiteMap.Appearance.BackColor = System.Drawing.Color.LightGreen;
			this.btnSiteMap.Appearance.BackColor2 = System.Drawing.Color.Green;
			this.btnSiteMap.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnSiteMap.Appearance.ForeColor = System.Drawing.Color.White;
			this.btnSiteMap.Appearance.Options.UseBackColor = true;
			this.btnSiteMap.Appearance.Options.UseFont = true;
			this.btnSiteMap.Appearance.Options.UseForeColor = true;
			this.btnSiteMap.Location = new System.Drawing.Point(26, 70);
			this.btnSiteMap.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			this.btnSiteMap.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnSiteMap.Name = "btnSiteMap";
			this.btnSiteMap.Size = new System.Drawing.Size(55, 28);
			this.btnSiteMap.TabIndex = 57;
			this.btnSiteMap.Text = "Map";
			this.btnSiteMap.Click += new EventHandler(btnMap_Click);
			// 
			// btnEmail
			// 
			this.btnEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnEmail.Enabled = false;
			this.btnEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.mail_16x16;
			this.btnEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
			this.btnEmail.Location = new System.Drawing.Point(72, 6);
			this.btnEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			this.btnEmail.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnEmail.Name = "btnEmail";
			this.btnEmail.Size = new System.Drawing.Size(18, 16);
			toolTipTitleItem8.Text = "Email";
			toolTipItem6.LeftIndent = 6;
			toolTipItem6.Text = "Email this Customer";
			superToolTip6.Items.Add(toolTipTitleItem8);
			superToolTip6.Items.Add(toolTipItem6);
			this.btnEmail.SuperTip = superToolTip6;
			this.btnEmail.TabIndex = 56;
			this.btnEmail.Click += new EventHandler(btnEmail_Click);
			// 
			// btnCustomerSMS
			// 
			this.btnCustomerSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnCustomerSMS.Image = ((System.Drawing.Image)(resources.GetObject("btnCustomerSMS.Image")));
			this.btnCustomerSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
			this.btnCustomerSMS.Location = new System.Drawing.Point(105, 6);
			this.btnCustomerSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			this.btnCustomerSMS.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnCustomerSMS.Name = "btnCustomerSMS";
			this.btnCustomerSMS.Size = new System.Drawing.Size(16, 17);
			toolTipTitleItem9.Text = "SMS";
			toolTipItem7.LeftIndent = 6;
			toolTipItem7.Text = "Send SMS to Customer\r\n";
			superToolTip7.Items.Add(toolTipTitleItem9);
			superToolTip7.Items.Add(toolTipItem7);
			this.btnCustomerSMS.SuperTip = superToolTip7;
			this.btnCustomerSMS.TabIndex = 5;
			this.btnCustomerSMS.Click += new System.EventHandler(this.btnCustomerSMS_Click);
			// 
			// btnCustomerSkype
			// 
			this.btnCustomerSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnCustomerSkype.Enabled = false;
			this.btnCustomerSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
			this.btnCustomerSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
			this.btnCustomerSkype.Location = new System.Drawing.Point(137, 6);
			this.btnCustomerSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			this.btnCustomerSkype.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnCustomerSkype.Name = "btnCustomerSkype";
			this.btnCustomerSkype.Size = new System.Drawing.Size(16, 16);
			toolTipTitleItem10.Text = "Skype";
			toolTipItem8.LeftIndent = 6;
			toolTipItem8.Text = "Call this Customer on Skype";
			superToolTip8.Items.Add(toolTipTitleItem10);
			superToolTip8.Items.Add(toolTipItem8);
			this.btnCustomerSkype.SuperTip = superToolTip8;
			this.btnCustomerSkype.TabIndex = 4;
			this.btnCustomerSkype.Visible = false;
			this.btnCustomerSkype.Click += new System.EventHandler(this.btnCustomerSkype_Click);
			// 
			// btnCustomer
			// 
			this.btnCustomer.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
			this.btnCustomer.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
			this.btnCustomer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnCustomer.Appearance.Options.UseBackColor = true;
			this.btnCustomer.Location = new System.Drawing.Point(5, 3);
			this.btnCustomer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnCustomer.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnCustomer.Name = "btnCustomer";
			this.btnCustomer.Size = new System.Drawing.Size(58, 23);
			this.btnCustomer.TabIndex = 3;
			this.btnCustomer.Text = "C&ustomer";
			this.btnCustomer.Click += new EventHandler(this.btnCustomer_Click);
			// 
			// memoAddress
			// 
			this.memoAddress.Location = new System.Drawing.Point(93, 54);
			this.memoAddress.MenuManager = this.barManager;
			this.memoAddress.Name = "memoAddress";
			this.memoAddress.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.memoAddress.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.memoAddress.Properties.ReadOnly = true;
			this.memoAddress.Size = new System.Drawing.Size(190, 46);
			this.memoAddress.TabIndex = 1;
			this.memoAddress.UseOptimizedRendering = true;
			// 
			// label18
			// 
			this.label18.BackColor = System.Drawing.Color.Transparent;
			this.label18.ForeColor = System.Drawing.Color.Black;
			this.label18.Location = new System.Drawing.Point(16, 125);
			this.label18.Name = "label18";
			this.label18.Size = new System.Drawing.Size(71, 19);
			this.label18.TabIndex = 9;
			this.label18.Text = "Order #: ";
			this.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// label19
			// 
			this.label19.BackColor = System.Drawing.Color.Transparent;
			this.label19.ForeColor = System.Drawing.Color.Black;
			this.label19.Location = new System.Drawing.Point(16, 104);
			this.label19.Name = "label19";
			this.label19.Size = new System.Drawing.Size(71, 19);
			this.label19.TabIndex = 9;
			this.label19.Text = "Site Contact: ";
			this.label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// txtCustOrderNum
			// 
			this.txtCustOrderNum.EditValue = "";
			this.txtCustOrderNum.Location = new System.Drawing.Point(93, 123);
			this.txtCustOrderNum.Name = "txtCustOrderNum";
			this.txtCustOrderNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.txtCustOrderNum.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtCustOrderNum.Properties.ReadOnly = true;
			this.txtCustOrderNum.Size = new System.Drawing.Size(190, 20);
			this.txtCustOrderNum.TabIndex = 2;
			// 
			// txtCustomerContact
			// 
			this.txtCustomerContact.EditValue = "";
			this.txtCustomerContact.Location = new System.Drawing.Point(93, 102);
			this.txtCustomerContact.Name = "txtCustomerContact";
			this.txtCustomerContact.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.txtCustomerContact.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtCustomerContact.Properties.ReadOnly = true;
			this.txtCustomerContact.Size = new System.Drawing.Size(190, 20);
			this.txtCustomerContact.TabIndex = 2;
			// 
			// label14
			// 
			this.label14.BackColor = System.Drawing.Color.Transparent;
			this.label14.ForeColor = System.Drawing.Color.Black;
			this.label14.Location = new System.Drawing.Point(16, 55);
			this.label14.Name = "label14";
			this.label14.Size = new System.Drawing.Size(71, 18);
			this.label14.TabIndex = 8;
			this.label14.Text = "Site Address: ";
			this.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// xcbCustomer
			// 
			this.xcbCustomer.Location = new System.Drawing.Point(5, 29);
			this.xcbCustomer.Name = "xcbCustomer";
			this.xcbCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.xcbCustomer.Properties.Appearance.Options.UseFont = true;
			this.xcbCustomer.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbCustomer.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbCustomer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbCustomer.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "MainName", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near,  DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "Customer ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
			this.xcbCustomer.Properties.DataSource = this.bsCustomers;
			this.xcbCustomer.Properties.DisplayMember = "MainName";
			this.xcbCustomer.Properties.DropDownRows = 50;
			this.xcbCustomer.Properties.NullText = "";
			this.xcbCustomer.Properties.PopupWidth = 400;
			this.xcbCustomer.Properties.ReadOnly = true;
			this.xcbCustomer.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbCustomer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbCustomer.Properties.ValueMember = "ID";
			this.xcbCustomer.Size = new System.Drawing.Size(278, 20);
			this.xcbCustomer.TabIndex = 0;
			this.xcbCustomer.ProcessNewValue += new DevExpress.XtraEditors.Controls.ProcessNewValueEventHandler(this.xcbCustomer_ProcessNewValue);
			this.xcbCustomer.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbCustomer_Closed);
			// 
			// bsCustomers
			// 
			this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
			// 
			// memoDescription
			// 
			this.memoDescription.Location = new System.Drawing.Point(244, 185);
			this.memoDescription.MenuManager = this.barManager;
			this.memoDescription.Name = "memoDescription";
			this.memoDescription.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(138)))));
			this.memoDescription.Properties.Appearance.Options.UseBackColor = true;
			this.memoDescription.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.memoDescription.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.memoDescription.Size = new System.Drawing.Size(633, 85);
			this.memoDescription.TabIndex = 35;
			this.memoDescription.ToolTip = "Details of work to be done";
			this.memoDescription.UseOptimizedRendering = true;
			// 
			// xtraTabJobs
			// 
			this.xtraTabJobs.Anchor = (System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right);
			this.xtraTabJobs.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(188)))));
			this.xtraTabJobs.Appearance.Options.UseBackColor = true;
			this.xtraTabJobs.Location = new System.Drawing.Point(1, 404);
			this.xtraTabJobs.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat;
			this.xtraTabJobs.LookAndFeel.UseDefaultLookAndFeel = false;
			this.xtraTabJobs.Name = "xtraTabJobs";
			this.xtraTabJobs.SelectedTabPage = this.xtraTabJobNotes;
			this.xtraTabJobs.Size = new System.Drawing.Size(1158, 329);
			this.xtraTabJobs.TabIndex = 44;
			this.xtraTabJobs.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtraTabJobNotes,
            this.xTabJobHistory,
            this.xTabJobsTasks,
            this.xTabSWMS,
            this.xTabParts,
            this.xTabPOs,
            this.xTabJobInvoices,
            this.xTabJobsDocs,
            this.xTabPics,
            this.xtabActivities});
			this.xtraTabJobs.SelectedPageChanged += new DevExpress.XtraTab.TabPageChangedEventHandler(this.xtraTabJobs_SelectedPageChanged);
			// 
			// xtraTabJobNotes
			// 
			this.xtraTabJobNotes.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(188)))));
			this.xtraTabJobNotes.Appearance.PageClient.Options.UseBackColor = true;
			this.xtraTabJobNotes.Controls.Add(this.splitPanel);
			this.xtraTabJobNotes.Controls.Add(this.label15);
			this.xtraTabJobNotes.Name = "xtraTabJobNotes";
			this.xtraTabJobNotes.Size = new System.Drawing.Size(1154, 303);
			this.xtraTabJobNotes.Text = "Details/Outcome/Comments";
			// 
			// splitPanel
			// 
			this.splitPanel.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitPanel.Location = new System.Drawing.Point(0, 0);
			this.splitPanel.Name = "splitPanel";
			this.splitPanel.Panel1.Controls.Add(this.labelControl6);
			this.splitPanel.Panel1.Controls.Add(this.memoSafetyNotes);
			this.splitPanel.Panel1.Text = "Panel1";
			this.splitPanel.Panel2.Controls.Add(this.splitPanel2);
			this.splitPanel.Panel2.Text = "Panel2";
			this.splitPanel.Size = new System.Drawing.Size(1154, 303);
			this.splitPanel.SplitterPosition = 384;
			this.splitPanel.TabIndex = 6;
			this.splitPanel.Text = "splitContainerControl1";
			// 
			// labelControl6
			// 
			this.labelControl6.Appearance.ForeColor = System.Drawing.Color.Black;
			this.labelControl6.Location = new System.Drawing.Point(4, 3);
			this.labelControl6.Name = "labelControl6";
			this.labelControl6.Size = new System.Drawing.Size(67, 13);
			this.labelControl6.TabIndex = 39;
			this.labelControl6.Text = "Problem/Work";
			// 
			// memoSafetyNotes
			// 
			this.memoSafetyNotes.Anchor = (System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right);
			this.memoSafetyNotes.EditValue = "";
			this.memoSafetyNotes.Location = new System.Drawing.Point(2, 22);
			this.memoSafetyNotes.Name = "memoSafetyNotes";
			this.memoSafetyNotes.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(128)))));
			this.memoSafetyNotes.Properties.Appearance.ForeColor = System.Drawing.Color.Black;
			this.memoSafetyNotes.Properties.Appearance.Options.UseBackColor = true;
			this.memoSafetyNotes.Properties.Appearance.Options.UseForeColor = true;
			this.memoSafetyNotes.Properties.ReadOnly = true;
			this.memoSafetyNotes.Size = new System.Drawing.Size(380, 272);
			this.memoSafetyNotes.TabIndex = 1;
			this.memoSafetyNotes.ToolTip = "Description of the problem or cause of this job";
			this.memoSafetyNotes.UseOptimizedRendering = true;
			// 
			// splitPanel2
			// 
			this.splitPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitPanel2.Location = new System.Drawing.Point(0, 0);
			this.splitPanel2.Name = "splitPanel2";
			this.splitPanel2.Panel1.Controls.Add(this.labelControl7);
			this.splitPanel2.Panel1.Controls.Add(this.memoJobNotes);
			this.splitPanel2.Panel1.Text = "Panel1";
			this.splitPanel2.Panel2.Controls.Add(this.labelControl8);
			this.splitPanel2.Panel2.Controls.Add(this.memoJobComments);
			this.splitPanel2.Panel2.Text = "Panel2";
			this.splitPanel2.Size = new System.Drawing.Size(765, 303);
			this.splitPanel2.SplitterPosition = 390;
			this.splitPanel2.TabIndex = 42;
			this.splitPanel2.Text = "splitContainerControl1";
			// 
			// labelControl7
			// 
			this.labelControl7.Appearance.ForeColor = System.Drawing.Color.Black;
			this.labelControl7.Location = new System.Drawing.Point(3, 3);
			this.labelControl7.Name = "labelControl7";
			this.labelControl7.Size = new System.Drawing.Size(43, 13);
			this.labelControl7.TabIndex = 41;
			this.labelControl7.Text = "Outcome";
			// 
			// memoJobNotes
			// 
			this.memoJobNotes.Anchor = (System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right);
			this.memoJobNotes.EditValue = "";
			this.memoJobNotes.Location = new System.Drawing.Point(0, 22);
			this.memoJobNotes.Name = "memoJobNotes";
			this.memoJobNotes.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(138)))));
			this.memoJobNotes.Properties.Appearance.Options.UseBackColor = true;
			this.memoJobNotes.Properties.ReadOnly = true;
			this.memoJobNotes.Size = new System.Drawing.Size(386, 272);
			this.memoJobNotes.TabIndex = 3;
			this.memoJobNotes.ToolTip = "Notes on job. These are printed on any job cards, reports, etc.";
			this.memoJobNotes.UseOptimizedRendering = true;
			// 
			// labelControl8
			// 
			this.labelControl8.Appearance.ForeColor = System.Drawing.Color.Black;
			this.labelControl8.Location = new System.Drawing.Point(3, 3);
			this.labelControl8.Name = "labelControl8";
			this.labelControl8.Size = new System.Drawing.Size(50, 13);
			this.labelControl8.TabIndex = 42;
			this.labelControl8.Text = "Comments";
			// 
			// memoJobComments
			// 
			this.memoJobComments.Anchor = (System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right);
			this.memoJobComments.EditValue = "";
			this.memoJobComments.Location = new System.Drawing.Point(1, 22);
			this.memoJobComments.Name = "memoJobComments";
			this.memoJobComments.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
			this.memoJobComments.Properties.Appearance.Options.UseBackColor = true;
			this.memoJobComments.Properties.ReadOnly = true;
			this.memoJobComments.Size = new System.Drawing.Size(354, 272);
			this.memoJobComments.TabIndex = 3;
			this.memoJobComments.ToolTip = "\"Private\" comments. NOT printed on any job cards, reports, etc.";
			this.memoJobComments.UseOptimizedRendering = true;
			// 
			// label15
			// 
			this.label15.BackColor = System.Drawing.Color.Transparent;
			this.label15.Location = new System.Drawing.Point(930, -2);
			this.label15.Name = "label15";
			this.label15.Size = new System.Drawing.Size(103, 16);
			this.label15.TabIndex = 4;
			this.label15.Text = "Private Comments";
			this.label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft;
			// 
			// xTabJobHistory
			// 
			this.xTabJobHistory.Controls.Add(this.xdgActivities);
			this.xTabJobHistory.Name = "xTabJobHistory";
			this.xTabJobHistory.Size = new System.Drawing.Size(1154, 303);
			this.xTabJobHistory.Text = "Job History";
			// 
			// xdgActivities
			// 
			this.xdgActivities.DataSource = this.bsJobHistory;
			this.xdgActivities.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgActivities.Location = new System.Drawing.Point(0, 0);
			this.xdgActivities.MainView = this.gvwActivities;
			this.xdgActivities.MenuManager = this.barManager;
			this.xdgActivities.Name = "xdgActivities";
			this.xdgActivities.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.luEmps,
            this.lupStatus});
			this.xdgActivities.Size = new System.Drawing.Size(1154, 303);
			this.xdgActivities.TabIndex = 0;
			this.xdgActivities.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwActivities});
			// 
			// bsJobHistory
			// 
			this.bsJobHistory.DataSource = typeof(NorlaVio.BusinessEntities.JobHistory);
			// 
			// gvwActivities
			// 
			this.gvwActivities.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
			this.gvwActivities.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.gvwActivities.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwActivities.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwActivities.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
			this.gvwActivities.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(190)))), ((int)(((byte)(243)))));
			this.gvwActivities.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
			this.gvwActivities.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.gvwActivities.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwActivities.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwActivities.Appearance.Empty.BackColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.Empty.Options.UseBackColor = true;
			this.gvwActivities.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(231)))), ((int)(((byte)(242)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
			this.gvwActivities.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.gvwActivities.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwActivities.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
			this.gvwActivities.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwActivities.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.gvwActivities.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.FocusedCell.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FocusedCell.Options.UseForeColor = true;
			this.gvwActivities.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(49)))), ((int)(((byte)(106)))), ((int)(((byte)(197)))));
			this.gvwActivities.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
			this.gvwActivities.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.gvwActivities.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwActivities.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwActivities.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwActivities.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwActivities.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwActivities.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwActivities.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
			this.gvwActivities.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwActivities.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwActivities.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
			this.gvwActivities.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
			this.gvwActivities.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.GroupRow.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.GroupRow.Options.UseFont = true;
			this.gvwActivities.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
			this.gvwActivities.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
			this.gvwActivities.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.gvwActivities.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwActivities.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwActivities.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwActivities.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwActivities.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwActivities.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
			this.gvwActivities.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(153)))), ((int)(((byte)(228)))));
			this.gvwActivities.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(224)))), ((int)(((byte)(251)))));
			this.gvwActivities.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
			this.gvwActivities.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwActivities.Appearance.OddRow.BackColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(252)))), ((int)(((byte)(255)))));
			this.gvwActivities.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(129)))), ((int)(((byte)(185)))));
			this.gvwActivities.Appearance.Preview.Options.UseBackColor = true;
			this.gvwActivities.Appearance.Preview.Options.UseForeColor = true;
			this.gvwActivities.Appearance.Row.BackColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwActivities.Appearance.Row.Options.UseBackColor = true;
			this.gvwActivities.Appearance.Row.Options.UseForeColor = true;
			this.gvwActivities.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwActivities.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(69)))), ((int)(((byte)(126)))), ((int)(((byte)(217)))));
			this.gvwActivities.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwActivities.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwActivities.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwActivities.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
			this.gvwActivities.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwActivities.ColumnPanelRowHeight = 35;
		}
	}
}
