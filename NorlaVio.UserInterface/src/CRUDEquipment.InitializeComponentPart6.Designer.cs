using System.Drawing;
using System;
using System.ComponentModel;
using System.Collections.Generic;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraScheduler;

namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {

		private void InitializeComponentPart6()
		{
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip7 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem7 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip8 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem8 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip9 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem9 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip10 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem6 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip11 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem11 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem7 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip12 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem12 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem8 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip13 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem13 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem9 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip14 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem14 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem10 = new DevExpress.Utils.ToolTipItem();
            DevExpress.XtraEditors.Controls.EditorButton[] equipStatusButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbEquipStatus.Properties.Buttons.AddRange(equipStatusButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] equipStatusColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusDescription", "Status Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbEquipStatus.Properties.Columns.AddRange(equipStatusColumns);
			this.xcbEquipStatus.Properties.DataSource = this.bsStatus;
			this.xcbEquipStatus.Properties.DisplayMember = "StatusDescription";
			this.xcbEquipStatus.Properties.DropDownRows = 15;
			this.xcbEquipStatus.Properties.NullText = "";
			this.xcbEquipStatus.Properties.ReadOnly = true;
			this.xcbEquipStatus.Properties.ValueMember = "ID";
			this.xcbEquipStatus.Size = new System.Drawing.Size(248, 20);
			toolTipTitleItem4.Text = "Status\r\n";
			toolTipItem4.LeftIndent = 6;
			toolTipItem4.Text = "Pick from list.\r\nthis field records the current status of this item.\r\n(eg: NONCOM = Not yet commissioned).";
			superToolTip4.Items.Add(toolTipTitleItem4);
			superToolTip4.Items.Add(toolTipItem4);
			this.xcbEquipStatus.SuperTip = superToolTip4;
			this.xcbEquipStatus.TabIndex = 15;
			// 
			// bsStatus
			// 
			this.bsStatus.DataSource = typeof(NorlaVio.BusinessEntities.EquipStatu);
			// 
			// grpEquip
			// 
			this.grpEquip.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			this.grpEquip.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
			this.grpEquip.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.grpEquip.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.grpEquip.Appearance.Options.UseBackColor = true;
			this.grpEquip.Controls.Add(this.chkInstallList);
			this.grpEquip.Controls.Add(this.btnParent);
			this.grpEquip.Controls.Add(this.btnAddAPL);
			this.grpEquip.Controls.Add(this.labelControl21);
			this.grpEquip.Controls.Add(this.labelControl19);
			this.grpEquip.Controls.Add(this.btnCustomer);
			this.grpEquip.Controls.Add(this.chkIncludeInProjectAssets);
			this.grpEquip.Controls.Add(this.chkIncludeInReports);
			this.grpEquip.Controls.Add(this.chkActive);
			this.grpEquip.Controls.Add(this.chkVehicle);
			this.grpEquip.Controls.Add(this.labelControl2);
			this.grpEquip.Controls.Add(this.labelControl18);
			this.grpEquip.Controls.Add(this.labelControl6);
			this.grpEquip.Controls.Add(this.labelControl1);
			this.grpEquip.Controls.Add(this.labelControl8);
			this.grpEquip.Controls.Add(this.labelControl7);
			this.grpEquip.Controls.Add(this.labelControl20);
			this.grpEquip.Controls.Add(this.labelControl5);
			this.grpEquip.Controls.Add(this.labelControl3);
			this.grpEquip.Controls.Add(this.labelControl4);
			this.grpEquip.Controls.Add(this.xcbEquipTypes);
			this.grpEquip.Controls.Add(this.xcbDepartments);
			this.grpEquip.Controls.Add(this.xcbCategory);
			this.grpEquip.Controls.Add(this.xcbGroups);
			this.grpEquip.Controls.Add(this.xcbEmployee);
			this.grpEquip.Controls.Add(this.xcbEquipStatus);
			this.grpEquip.Controls.Add(this.lblEquipUpdated);
			this.grpEquip.Controls.Add(this.txtPlantID);
			this.grpEquip.Controls.Add(this.xcbOwners);
			this.grpEquip.Controls.Add(this.txtDescrip);
			this.grpEquip.Controls.Add(this.txtBrand);
			this.grpEquip.Controls.Add(this.txtModel);
			this.grpEquip.Controls.Add(this.txtSerialNum);
			this.grpEquip.Controls.Add(this.label46);
			this.grpEquip.Controls.Add(this.xcbParents);
			this.grpEquip.Location = new System.Drawing.Point(1, 41);
			this.grpEquip.Name = "grpEquip";
			this.grpEquip.ShowCaption = false;
			this.grpEquip.Size = new System.Drawing.Size(975, 191);
			this.grpEquip.TabIndex = 0;
			// 
			// chkInstallList
			// 
			this.chkInstallList.Location = new System.Drawing.Point(408, 157);
			this.chkInstallList.MenuManager = this.barManager;
			this.chkInstallList.Name = "chkInstallList";
			this.chkInstallList.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText;
			this.chkInstallList.Properties.Appearance.Options.UseForeColor = true;
			this.chkInstallList.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.chkInstallList.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.chkInstallList.Properties.Caption = "Install checklist completed";
			this.chkInstallList.Size = new System.Drawing.Size(163, 19);
			this.chkInstallList.TabIndex = 11;
			this.chkInstallList.ToolTip = "The Installation/Commissioned Check list has been completed.";
			// 
			// btnParent
			// 
			this.btnParent.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnParent.Appearance.ForeColor = System.Drawing.Color.DarkGreen;
			this.btnParent.Appearance.Options.UseFont = true;
			this.btnParent.Appearance.Options.UseForeColor = true;
			this.btnParent.Location = new System.Drawing.Point(68, 37);
			this.btnParent.Name = "btnParent";
			this.btnParent.Size = new System.Drawing.Size(52, 19);
			this.btnParent.TabIndex = 33;
			this.btnParent.Text = "Parent:";
			this.btnParent.Click += new System.EventHandler(this.btnParent_Click);
			// 
			// btnAddAPL
			// 
			this.btnAddAPL.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(192)))), ((int)(((byte)(0)))));
			this.btnAddAPL.Appearance.BackColor2 = System.Drawing.Color.Green;
			this.btnAddAPL.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnAddAPL.Appearance.Options.UseBackColor = true;
			this.btnAddAPL.Location = new System.Drawing.Point(666, 154);
			this.btnAddAPL.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnAddAPL.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnAddAPL.Name = "btnAddAPL";
			this.btnAddAPL.Size = new System.Drawing.Size(111, 23);
			this.btnAddAPL.TabIndex = 18;
			this.btnAddAPL.Text = "Add Approved Parts";
			this.btnAddAPL.Visible = false;
			this.btnAddAPL.Click += new System.EventHandler(this.btnAddAPL_Click);
			// 
			// labelControl21
			// 
			this.labelControl21.Location = new System.Drawing.Point(626, 134);
			this.labelControl21.Name = "labelControl21";
			this.labelControl21.Size = new System.Drawing.Size(36, 13);
			this.labelControl21.TabIndex = 31;
			this.labelControl21.Text = "Group: ";
			// 
			// labelControl19
			// 
			this.labelControl19.Location = new System.Drawing.Point(65, 158);
			this.labelControl19.Name = "labelControl19";
			this.labelControl19.Size = new System.Drawing.Size(52, 13);
			this.labelControl19.TabIndex = 31;
			this.labelControl19.Text = "Issued to: ";
			// 
			// btnCustomer
			// 
			this.btnCustomer.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.btnCustomer.Appearance.BackColor2 = System.Drawing.Color.DodgerBlue;
			this.btnCustomer.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnCustomer.Appearance.ForeColor = System.Drawing.Color.Red;
			this.btnCustomer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnCustomer.Appearance.Options.UseBackColor = true;
			this.btnCustomer.Appearance.Options.UseFont = true;
			this.btnCustomer.Appearance.Options.UseForeColor = true;
			this.btnCustomer.Location = new System.Drawing.Point(590, 11);
			this.btnCustomer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
			this.btnCustomer.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnCustomer.Name = "btnCustomer";
			this.btnCustomer.Size = new System.Drawing.Size(75, 20);
			this.btnCustomer.TabIndex = 18;
			this.btnCustomer.Text = "Customer:";
			this.btnCustomer.Click += new System.EventHandler(this.btnCustomer_Click);
			// 
			// chkIncludeInProjectAssets
			// 
			this.chkIncludeInProjectAssets.Location = new System.Drawing.Point(408, 131);
			this.chkIncludeInProjectAssets.Name = "chkIncludeInProjectAssets";
			this.chkIncludeInProjectAssets.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.chkIncludeInProjectAssets.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText;
			this.chkIncludeInProjectAssets.Properties.Appearance.Options.UseFont = true;
			this.chkIncludeInProjectAssets.Properties.Appearance.Options.UseForeColor = true;
			this.chkIncludeInProjectAssets.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.chkIncludeInProjectAssets.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.chkIncludeInProjectAssets.Properties.Caption = "Include in project assets";
			this.chkIncludeInProjectAssets.Properties.ReadOnly = true;
			this.chkIncludeInProjectAssets.Size = new System.Drawing.Size(166, 19);
			toolTipTitleItem5.Text = "\r\n";
			superToolTip5.Items.Add(toolTipTitleItem5);
			this.chkIncludeInProjectAssets.SuperTip = superToolTip5;
			this.chkIncludeInProjectAssets.TabIndex = 10;
			this.chkIncludeInProjectAssets.CheckedChanged += new System.EventHandler(this.chkIsVehicle_CheckedChanged);
			// 
			// chkIncludeInReports
			// 
			this.chkIncludeInReports.Location = new System.Drawing.Point(408, 106);
			this.chkIncludeInReports.Name = "chkIncludeInReports";
			this.chkIncludeInReports.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.chkIncludeInReports.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText;
			this.chkIncludeInReports.Properties.Appearance.Options.UseFont = true;
			this.chkIncludeInReports.Properties.Appearance.Options.UseForeColor = true;
			this.chkIncludeInReports.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.chkIncludeInReports.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.chkIncludeInReports.Properties.Caption = "Include in reports";
			this.chkIncludeInReports.Properties.ReadOnly = true;
			this.chkIncludeInReports.Size = new System.Drawing.Size(127, 19);
			toolTipTitleItem6.Text = "\r\n";
			superToolTip6.Items.Add(toolTipTitleItem6);
			this.chkIncludeInReports.SuperTip = superToolTip6;
			this.chkIncludeInReports.TabIndex = 9;
			this.chkIncludeInReports.CheckedChanged += new System.EventHandler(this.chkIsVehicle_CheckedChanged);
			// 
			// chkActive
			// 
			this.chkActive.Location = new System.Drawing.Point(408, 12);
			this.chkActive.Name = "chkActive";
			this.chkActive.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.chkActive.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText;
			this.chkActive.Properties.Appearance.Options.UseFont = true;
			this.chkActive.Properties.Appearance.Options.UseForeColor = true;
			this.chkActive.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.chkActive.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.chkActive.Properties.Caption = "Active";
			this.chkActive.Properties.ReadOnly = true;
			this.chkActive.Size = new System.Drawing.Size(68, 19);
			toolTipTitleItem7.Text = "\r\n";
			superToolTip7.Items.Add(toolTipTitleItem7);
			this.chkActive.SuperTip = superToolTip7;
			this.chkActive.TabIndex = 7;
			this.chkActive.CheckedChanged += new System.EventHandler(this.chkIsVehicle_CheckedChanged);
			// 
			// chkVehicle
			// 
			this.chkVehicle.Location = new System.Drawing.Point(408, 37);
			this.chkVehicle.Name = "chkVehicle";
			this.chkVehicle.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.chkVehicle.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText;
			this.chkVehicle.Properties.Appearance.Options.UseFont = true;
			this.chkVehicle.Properties.Appearance.Options.UseForeColor = true;
			this.chkVehicle.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.chkVehicle.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.chkVehicle.Properties.Caption = "This item is a Vehicle ";
			this.chkVehicle.Properties.ReadOnly = true;
			this.chkVehicle.Size = new System.Drawing.Size(143, 19);
			toolTipTitleItem8.Text = "\r\n";
			superToolTip8.Items.Add(toolTipTitleItem8);
			this.chkVehicle.SuperTip = superToolTip8;
			this.chkVehicle.TabIndex = 8;
			this.chkVehicle.CheckedChanged += new System.EventHandler(this.chkIsVehicle_CheckedChanged);
			// 
			// labelControl2
			// 
			this.labelControl2.Location = new System.Drawing.Point(73, 63);
			this.labelControl2.Name = "labelControl2";
			this.labelControl2.Size = new System.Drawing.Size(44, 13);
			this.labelControl2.TabIndex = 29;
			this.labelControl2.Text = "Serial #: ";
			// 
			// labelControl18
			// 
			this.labelControl18.Location = new System.Drawing.Point(78, 40);
			this.labelControl18.Name = "labelControl18";
			this.labelControl18.Size = new System.Drawing.Size(39, 13);
			this.labelControl18.TabIndex = 16;
			this.labelControl18.Text = "Parent: ";
			// 
			// labelControl6
			// 
			this.labelControl6.Location = new System.Drawing.Point(72, 16);
			this.labelControl6.Name = "labelControl6";
			this.labelControl6.Size = new System.Drawing.Size(45, 13);
			this.labelControl6.TabIndex = 29;
			this.labelControl6.Text = "Plant ID: ";
			// 
			// labelControl1
			// 
			this.labelControl1.Location = new System.Drawing.Point(595, 40);
			this.labelControl1.Name = "labelControl1";
			this.labelControl1.Size = new System.Drawing.Size(67, 13);
			this.labelControl1.TabIndex = 29;
			this.labelControl1.Text = "Brand/Make:  ";
			// 
			// labelControl8
			// 
			this.labelControl8.Location = new System.Drawing.Point(627, 63);
			this.labelControl8.Name = "labelControl8";
			this.labelControl8.Size = new System.Drawing.Size(35, 13);
			this.labelControl8.TabIndex = 29;
			this.labelControl8.Text = "Model: ";
			// 
			// labelControl7
			// 
			this.labelControl7.Location = new System.Drawing.Point(609, 18);
			this.labelControl7.Name = "labelControl7";
			this.labelControl7.Size = new System.Drawing.Size(53, 13);
			this.labelControl7.TabIndex = 13;
			this.labelControl7.Text = "Customer: ";
			// 
			// labelControl20
			// 
			this.labelControl20.Location = new System.Drawing.Point(598, 109);
			this.labelControl20.Name = "labelControl20";
			this.labelControl20.Size = new System.Drawing.Size(64, 13);
			this.labelControl20.TabIndex = 29;
			this.labelControl20.Text = "Department: ";
			// 
			// labelControl5
			// 
			this.labelControl5.Location = new System.Drawing.Point(65, 134);
			this.labelControl5.Name = "labelControl5";
			this.labelControl5.Size = new System.Drawing.Size(52, 13);
			this.labelControl5.TabIndex = 29;
			this.labelControl5.Text = "Category: ";
			// 
			// labelControl3
			// 
			this.labelControl3.Location = new System.Drawing.Point(86, 109);
			this.labelControl3.Name = "labelControl3";
			this.labelControl3.Size = new System.Drawing.Size(31, 13);
			this.labelControl3.TabIndex = 29;
			this.labelControl3.Text = "Type: ";
			// 
			// labelControl4
			// 
			this.labelControl4.Location = new System.Drawing.Point(57, 86);
			this.labelControl4.Name = "labelControl4";
			this.labelControl4.Size = new System.Drawing.Size(60, 13);
			this.labelControl4.TabIndex = 29;
			this.labelControl4.Text = "Description: ";
			// 
			// xcbEquipTypes
			// 
			this.xcbEquipTypes.Location = new System.Drawing.Point(121, 105);
			this.xcbEquipTypes.Name = "xcbEquipTypes";
			this.xcbEquipTypes.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbEquipTypes.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] equipTypesButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbEquipTypes.Properties.Buttons.AddRange(equipTypesButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] equipTypesColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbEquipTypes.Properties.Columns.AddRange(equipTypesColumns);
			this.xcbEquipTypes.Properties.DataSource = this.bsEquipmentTypes;
			this.xcbEquipTypes.Properties.DisplayMember = "Description";
			this.xcbEquipTypes.Properties.DropDownRows = 10;
			this.xcbEquipTypes.Properties.NullText = "";
			this.xcbEquipTypes.Properties.PopupWidth = 200;
			this.xcbEquipTypes.Properties.ReadOnly = true;
			this.xcbEquipTypes.Properties.ValueMember = "ID";
			this.xcbEquipTypes.Size = new System.Drawing.Size(192, 20);
			this.xcbEquipTypes.TabIndex = 4;
			this.xcbEquipTypes.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbEquipTypes_Closed);
			this.xcbEquipTypes.EditValueChanged += new System.EventHandler(this.xcbEquipTypes_EditValueChanged);
			// 
			// xcbDepartments
			// 
			this.xcbDepartments.Location = new System.Drawing.Point(666, 105);
			this.xcbDepartments.Name = "xcbDepartments";
			this.xcbDepartments.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbDepartments.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] departmentsButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbDepartments.Properties.Buttons.AddRange(departmentsButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] departmentsColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbDepartments.Properties.Columns.AddRange(departmentsColumns);
			this.xcbDepartments.Properties.DataSource = this.bsDepartments;
			this.xcbDepartments.Properties.DisplayMember = "Name";
			this.xcbDepartments.Properties.DropDownRows = 15;
			this.xcbDepartments.Properties.NullText = "";
			this.xcbDepartments.Properties.ReadOnly = true;
			this.xcbDepartments.Properties.ValueMember = "ID";
			this.xcbDepartments.Size = new System.Drawing.Size(248, 20);
			toolTipTitleItem9.Text = "Status\r\n";
			toolTipItem5.LeftIndent = 6;
			toolTipItem5.Text = "Pick from list.\r\nthis field records the current status of this item.\r\n(eg: NONCOM = Not yet commissioned).";
			superToolTip9.Items.Add(toolTipTitleItem9);
			superToolTip9.Items.Add(toolTipItem5);
			this.xcbDepartments.SuperTip = superToolTip9;
			this.xcbDepartments.TabIndex = 16;
			// 
			// xcbCategory
			// 
			this.xcbCategory.Location = new System.Drawing.Point(121, 130);
			this.xcbCategory.Name = "xcbCategory";
			this.xcbCategory.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbCategory.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] categoryButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbCategory.Properties.Buttons.AddRange(categoryButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] categoryColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbCategory.Properties.Columns.AddRange(categoryColumns);
			this.xcbCategory.Properties.DataSource = this.bsCategory;
			this.xcbCategory.Properties.DisplayMember = "Description";
			this.xcbCategory.Properties.DropDownRows = 15;
			this.xcbCategory.Properties.NullText = "";
			this.xcbCategory.Properties.ReadOnly = true;
			this.xcbCategory.Properties.ValueMember = "ID";
			this.xcbCategory.Size = new System.Drawing.Size(192, 20);
			toolTipTitleItem10.Text = "Status\r\n";
			toolTipItem6.LeftIndent = 6;
			toolTipItem6.Text = "Pick from list.\r\nthis field records the current status of this item.\r\n(eg: NONCOM = Not yet commissioned).";
			superToolTip10.Items.Add(toolTipTitleItem10);
			superToolTip10.Items.Add(toolTipItem6);
			this.xcbCategory.SuperTip = superToolTip10;
			this.xcbCategory.TabIndex = 5;
			// 
			// bsCategory
			// 
			this.bsCategory.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentCategory);
			// 
			// xcbGroups
			// 
			this.xcbGroups.Location = new System.Drawing.Point(666, 130);
			this.xcbGroups.Name = "xcbGroups";
			this.xcbGroups.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbGroups.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] groupsButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbGroups.Properties.Buttons.AddRange(groupsButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] groupsColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupDesc", "Group", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbGroups.Properties.Columns.AddRange(groupsColumns);
			this.xcbGroups.Properties.DataSource = this.bsGroups;
			this.xcbGroups.Properties.DisplayMember = "GroupDesc";
			this.xcbGroups.Properties.DropDownRows = 15;
			this.xcbGroups.Properties.NullText = "";
			this.xcbGroups.Properties.PopupWidth = 275;
			this.xcbGroups.Properties.ReadOnly = true;
			this.xcbGroups.Properties.ValueMember = "ID";
			this.xcbGroups.Size = new System.Drawing.Size(248, 20);
			toolTipTitleItem11.Text = "Status\r\n";
			toolTipItem7.LeftIndent = 6;
			toolTipItem7.Text = "Pick from list.\r\nthis field records the current status of this item.\r\n(eg: NONCOM = Not yet commissioned).";
			superToolTip11.Items.Add(toolTipTitleItem11);
			superToolTip11.Items.Add(toolTipItem7);
			this.xcbGroups.SuperTip = superToolTip11;
			this.xcbGroups.TabIndex = 17;
			// 
			// bsGroups
			// 
			this.bsGroups.DataSource = typeof(NorlaVio.BusinessEntities.Group);
			// 
			// xcbEmployee
			// 
			this.xcbEmployee.Location = new System.Drawing.Point(121, 154);
			this.xcbEmployee.Name = "xcbEmployee";
			this.xcbEmployee.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbEmployee.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] employeeButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbEmployee.Properties.Buttons.AddRange(employeeButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] employeeColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbEmployee.Properties.Columns.AddRange(employeeColumns);
			this.xcbEmployee.Properties.DataSource = this.bsEmployees;
			this.xcbEmployee.Properties.DisplayMember = "AKA";
			this.xcbEmployee.Properties.DropDownRows = 15;
			this.xcbEmployee.Properties.NullText = "";
			this.xcbEmployee.Properties.PopupWidth = 275;
			this.xcbEmployee.Properties.ReadOnly = true;
			this.xcbEmployee.Properties.ValueMember = "ID";
			this.xcbEmployee.Size = new System.Drawing.Size(192, 20);
			toolTipTitleItem12.Text = "Status\r\n";
			toolTipItem8.LeftIndent = 6;
			toolTipItem8.Text = "Pick from list.\r\nthis field records the current status of this item.\r\n(eg: NONCOM = Not yet commissioned).";
			superToolTip12.Items.Add(toolTipTitleItem12);
			superToolTip12.Items.Add(toolTipItem8);
			this.xcbEmployee.SuperTip = superToolTip12;
			this.xcbEmployee.TabIndex = 6;
			// 
			// bsEmployees
			// 
			this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
			// 
			// txtBrand
			// 
			this.txtBrand.EditValue = "";
			this.txtBrand.Location = new System.Drawing.Point(666, 36);
			this.txtBrand.Name = "txtBrand";
			this.txtBrand.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.txtBrand.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtBrand.Properties.ReadOnly = true;
			this.txtBrand.Size = new System.Drawing.Size(248, 20);
			this.txtBrand.TabIndex = 13;
			// 
			// txtSerialNum
			// 
			this.txtSerialNum.EditValue = "";
			this.txtSerialNum.Location = new System.Drawing.Point(121, 59);
			this.txtSerialNum.Name = "txtSerialNum";
			this.txtSerialNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.txtSerialNum.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtSerialNum.Properties.ReadOnly = true;
			this.txtSerialNum.Size = new System.Drawing.Size(259, 20);
			toolTipTitleItem13.Text = "Serial Number\r\n";
			toolTipItem9.LeftIndent = 6;
			toolTipItem9.Text = "The serial number attached to this asset. This number may, or may not, be unique.\r" +
    "\n";
			superToolTip13.Items.Add(toolTipTitleItem13);
			superToolTip13.Items.Add(toolTipItem9);
			this.txtSerialNum.SuperTip = superToolTip13;
			this.txtSerialNum.TabIndex = 2;
			// 
			// xcbParents
			// 
			this.xcbParents.EditValue = "";
			this.xcbParents.Location = new System.Drawing.Point(121, 36);
			this.xcbParents.Name = "xcbParents";
			this.xcbParents.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
			this.xcbParents.Properties.Appearance.Options.UseFont = true;
			this.xcbParents.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xcbParents.Properties.AppearanceFocused.Options.UseBackColor = true;
			DevExpress.XtraEditors.Controls.EditorButton[] parentsButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.xcbParents.Properties.Buttons.AddRange(parentsButtons);
			DevExpress.XtraEditors.Controls.LookUpColumnInfo[] parentsColumns = new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 36, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsVehicle", "Is Vehicle", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RegoNum", "Rego Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)};
			this.xcbParents.Properties.Columns.AddRange(parentsColumns);
			this.xcbParents.Properties.DataSource = this.bsParents;
			this.xcbParents.Properties.DisplayMember = "PlantID";
			this.xcbParents.Properties.DropDownRows = 20;
			this.xcbParents.Properties.NullText = "";
			this.xcbParents.Properties.PopupWidth = 650;
			this.xcbParents.Properties.ReadOnly = true;
			this.xcbParents.Properties.ValueMember = "ID";
			this.xcbParents.Size = new System.Drawing.Size(141, 20);
			toolTipTitleItem14.Text = "Plant ID\r\n";
			toolTipItem10.LeftIndent = 6;
			toolTipItem10.Text = "The unique ID number that identifies this particular, specific asset.\r\nNo two ite" +
    "ms may hold the same Plant ID.";
			superToolTip14.Items.Add(toolTipTitleItem14);
			superToolTip14.Items.Add(toolTipItem10);
			this.xcbParents.SuperTip = superToolTip14;
			this.xcbParents.TabIndex = 1;
			this.xcbParents.EditValueChanged += new System.EventHandler(this.txtPlantID_EditValueChanged);
			// 
			// xtabDocs
			// 
			this.xtabDocs.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
			this.xtabDocs.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xtabDocs.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.xtabDocs.Appearance.PageClient.Options.UseBackColor = true;
			this.xtabDocs.AutoScroll = true;
			this.xtabDocs.Controls.Add(this.xdgDocManagement);
			this.xtabDocs.Name = "xtabDocs";
			this.xtabDocs.Size = new System.Drawing.Size(976, 327);
			this.xtabDocs.Text = "Docs";
			// 
			// xtabPics
			// 
			this.xtabPics.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
			this.xtabPics.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xtabPics.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.xtabPics.Appearance.PageClient.Options.UseBackColor = true;
			this.xtabPics.Controls.Add(this.btnDeletePic);
			this.xtabPics.Controls.Add(this.btnAddPic);
			this.xtabPics.Controls.Add(this.xdgEquipPics);
			this.xtabPics.Name = "xtabPics";
			this.xtabPics.Size = new System.Drawing.Size(976, 327);
			this.xtabPics.Text = "Pics";
			// 
			// btnDeletePic
			// 
			this.btnDeletePic.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.btnDeletePic.Appearance.BackColor2 = System.Drawing.Color.DodgerBlue;
			this.btnDeletePic.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnDeletePic.Appearance.Options.UseBackColor = true;
			this.btnDeletePic.Location = new System.Drawing.Point(755, 100);
			this.btnDeletePic.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
			this.btnDeletePic.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnDeletePic.Name = "btnDeletePic";
			this.btnDeletePic.Size = new System.Drawing.Size(75, 35);
			this.btnDeletePic.TabIndex = 17;
			this.btnDeletePic.Text = "Delete Picture";
			this.btnDeletePic.Click += new System.EventHandler(this.btnDeletePic_Click);
			// 
			// btnAddPic
			// 
			this.btnAddPic.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.btnAddPic.Appearance.BackColor2 = System.Drawing.Color.DodgerBlue;
			this.btnAddPic.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnAddPic.Appearance.Options.UseBackColor = true;
			this.btnAddPic.Location = new System.Drawing.Point(755, 31);
			this.btnAddPic.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
			this.btnAddPic.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnAddPic.Name = "btnAddPic";
			this.btnAddPic.Size = new System.Drawing.Size(75, 35);
			this.btnAddPic.TabIndex = 16;
			this.btnAddPic.Text = "Add Picture";
			this.btnAddPic.Click += new System.EventHandler(this.btnAddPic_Click);
			// 
			// xdgEquipPics
			// 
			this.xdgEquipPics.DataSource = this.bsEquipPics;
			this.xdgEquipPics.Dock = System.Windows.Forms.DockStyle.Left;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.Edit.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.First.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.Last.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.Next.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.NextPage.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.Prev.Visible = false;
			this.xdgEquipPics.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
			this.xdgEquipPics.Location = new System.Drawing.Point(0, 0);
			this.xdgEquipPics.MainView = this.gvwEquipPics;
			this.xdgEquipPics.Name = "xdgEquipPics";
			this.xdgEquipPics.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit55,
            this.repositoryItemLookUpEdit56,
            this.editPic});
			this.xdgEquipPics.Size = new System.Drawing.Size(742, 327);
			this.xdgEquipPics.TabIndex = 1;
			this.xdgEquipPics.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwEquipPics});
			// 
			// bsEquipPics
			// 
			this.bsEquipPics.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentPhoto);
			// 
			// gvwEquipPics
			// 
			this.gvwEquipPics.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwEquipPics.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwEquipPics.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
			this.gvwEquipPics.ColumnPanelRowHeight = 35;
			this.gvwEquipPics.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID10,
            this.colEquipmentID2,
            this.colPhoto});
			this.gvwEquipPics.DetailHeight = 650;
			this.gvwEquipPics.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwEquipPics.GridControl = this.xdgEquipPics;
			this.gvwEquipPics.GroupFormat = "[#image]{1} {2}";
			this.gvwEquipPics.Name = "gvwEquipPics";
			this.gvwEquipPics.OptionsBehavior.Editable = false;
			this.gvwEquipPics.OptionsView.ColumnAutoWidth = false;
			this.gvwEquipPics.CalcRowHeight += new DevExpress.XtraGrid.Views.Grid.RowHeightEventHandler(this.gvwEquipPics_CalcRowHeight);
			this.gvwEquipPics.DoubleClick += new System.EventHandler(this.gvwEquipPics_DoubleClick);
			// 
			// colID10
			// 
			this.colID10.FieldName = "ID";
			this.colID10.Name = "colID10";
			// 
			// colEquipmentID2
			// 
			this.colEquipmentID2.FieldName = "EquipmentID";
			this.colEquipmentID2.Name = "colEquipmentID2";
			// 
			// colPhoto
			// 
			this.colPhoto.ColumnEdit = this.editPic;
			this.colPhoto.FieldName = "Photo";
			this.colPhoto.MaxWidth = 600;
			this.colPhoto.MinWidth = 100;
			this.colPhoto.Name = "colPhoto";
			this.colPhoto.Visible = true;
			this.colPhoto.VisibleIndex = 0;
			this.colPhoto.Width = 243;
			// 
			// editPic
			// 
			this.editPic.Name = "editPic";
			this.editPic.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
			// 
			// repositoryItemLookUpEdit55
			// 
			this.repositoryItemLookUpEdit55.AutoHeight = false;
			DevExpress.XtraEditors.Controls.EditorButton[] jobLookUpButtons = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)};
			this.repositoryItemLookUpEdit55.Buttons.AddRange(jobLookUpButtons);
			this.repositoryItemLookUpEdit55.DataSource = this.bsJobs;
			this.repositoryItemLookUpEdit55.DisplayMember = "JobNum";
			this.repositoryItemLookUpEdit55.DropDownRows = 20;
			this.repositoryItemLookUpEdit55.Name = "repositoryItemLookUpEdit55";
			this.repositoryItemLookUpEdit55.NullText = "";
			this.repositoryItemLookUpEdit55.ValueMember = "ID";
			// 
			// repositoryItemLookUpEdit56
			// 
			this.repositoryItemLookUpEdit56.Name = "repositoryItemLookUpEdit56";
			// 
			// xtabEquipment
			// 
			this.xtabEquipment.Anchor = (System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right));
			this.xtabEquipment.Appearance.BackColor = System.Drawing.Color.White;
			this.xtabEquipment.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xtabEquipment.Appearance.Options.UseBackColor = true;
			this.xtabEquipment.Location = new System.Drawing.Point(-1, 236);
			this.xtabEquipment.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			this.xtabEquipment.LookAndFeel.UseDefaultLookAndFeel = false;
			this.xtabEquipment.Name = "xtabEquipment";
			this.xtabEquipment.SelectedTabPage = this.xtabEquipDetails;
			this.xtabEquipment.Size = new System.Drawing.Size(978, 351);
			this.xtabEquipment.TabIndex = 1;
			this.xtabEquipment.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabEquipDetails,
            this.xtabGL,
            this.xtabMetrics,
            this.xtabNotes,
            this.xtabJobs,
            this.xtabCertifications,
            this.xtabServicing,
            this.xtabParts,
            this.xtabPrestarts,
            this.xtabTimesheets,
            this.xtabTimeActivities,
            this.xtabFuel,
            this.xtabAprovedParts,
            this.xtabPurchaseOrders,
            this.xtabChildren,
            this.xtabIncidents,
            this.xtabDocs,
            this.xtabPics,
            this.xtabActivities});
			this.xtabEquipment.SelectedPageChanged += new DevExpress.XtraTab.TabPageChangedEventHandler(this.xtabEquipment_SelectedPageChanged);
			this.xtabEquipment.DoubleClick += new System.EventHandler(this.gvwDocManagement_DoubleClick);
			// 
			// xtabMetrics
			// 
			this.xtabMetrics.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
			this.xtabMetrics.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.xtabMetrics.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
		}
    }
}
