using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface.Properties;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        private void InitializeComponentPart9()
        {
            SuperToolTip superToolTip = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem = new ToolTipTitleItem();
            ToolTipItem toolTipItem = new ToolTipItem();
            SuperToolTip superToolTip2 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem2 = new ToolTipTitleItem();
            ToolTipItem toolTipItem2 = new ToolTipItem();
            SuperToolTip superToolTip3 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem3 = new ToolTipTitleItem();
            ToolTipItem toolTipItem3 = new ToolTipItem();
            SuperToolTip superToolTip4 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem4 = new ToolTipTitleItem();
            ToolTipItem toolTipItem4 = new ToolTipItem();
            SuperToolTip superToolTip5 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem5 = new ToolTipTitleItem();
            ToolTipItem toolTipItem5 = new ToolTipItem();
            SuperToolTip superToolTip6 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem6 = new ToolTipTitleItem();
            ToolTipItem toolTipItem6 = new ToolTipItem();
            ToolTipSeparatorItem obj = new ToolTipSeparatorItem();
            ToolTipTitleItem toolTipTitleItem7 = new ToolTipTitleItem();
            toolTipTitleItem.Text = "SMS";
            toolTipItem.LeftIndent = 6;
            toolTipItem.Text = "Send SMS to Tech1";
            superToolTip.Items.Add(toolTipTitleItem);
            superToolTip.Items.Add(toolTipItem);
            this.btnAllocatedSMS.SuperTip = superToolTip;
            this.btnAllocatedSMS.TabIndex = 25;
            this.btnAllocatedSMS.Click += new EventHandler(this.btnAllocatedSMS_Click);
            this.xcb2ndTech.Location = new Point(86, 79);
            this.xcb2ndTech.Name = "xcb2ndTech";
            this.xcb2ndTech.Properties.AppearanceFocused.BackColor = Color.FromArgb(255, 255, 192);
            this.xcb2ndTech.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcb2ndTech.Properties.Buttons.AddRange(new EditorButton[]
            {
            new EditorButton(ButtonPredefines.Combo)
            });
            this.xcb2ndTech.Properties.Columns.AddRange(new LookUpColumnInfo[]
            {
            new LookUpColumnInfo("EmpCode", "Emp Code", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("AKA", 200, "Name"),
            new LookUpColumnInfo("EmpID", "Emp ID", 75, FormatType.Numeric, "", true, HorzAlignment.Far),
            new LookUpColumnInfo("Active", "Active", 36, FormatType.None, "", false, HorzAlignment.Near)
            });
            this.xcb2ndTech.Properties.DataSource = this.bsEmployees;
            this.xcb2ndTech.Properties.DisplayMember = "AKA";
            this.xcb2ndTech.Properties.DropDownRows = 10;
            this.xcb2ndTech.Properties.NullText = "";
            this.xcb2ndTech.Properties.PopupWidth = 550;
            this.xcb2ndTech.Properties.ReadOnly = true;
            this.xcb2ndTech.Properties.ValueMember = "ID";
            this.xcb2ndTech.Size = new Size(213, 20);
            toolTipTitleItem2.Text = "2nd Tech.\r\n";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Pick from list.\r\nThis field records which employee/contractor has been allocated this job as an assistant or backup to the 1st Tech.";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.xcb2ndTech.SuperTip = superToolTip2;
            this.xcb2ndTech.TabIndex = 19;
            this.xcb2ndTech.Closed += new ClosedEventHandler(this.xcb2ndTech_Closed);
            this.xcbSupervisor.Location = new Point(86, 103);
            this.xcbSupervisor.Name = "xcbSupervisor";
            this.xcbSupervisor.Properties.AppearanceFocused.BackColor = Color.FromArgb(255, 255, 192);
            this.xcbSupervisor.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbSupervisor.Properties.Buttons.AddRange(new EditorButton[]
            {
            new EditorButton(ButtonPredefines.Combo)
            });
            this.xcbSupervisor.Properties.Columns.AddRange(new LookUpColumnInfo[]
            {
            new LookUpColumnInfo("EmpCode", "EmpCode", 50, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("AKA", 150, "Name"),
            new LookUpColumnInfo("FirstNames", "First Names", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("Surname", "Surname", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("EmpID", "Emp ID", 50, FormatType.Numeric, "", true, HorzAlignment.Far)
            });
            this.xcbSupervisor.Properties.DataSource = this.bsEmployees;
            this.xcbSupervisor.Properties.DisplayMember = "AKA";
            this.xcbSupervisor.Properties.NullText = "";
            this.xcbSupervisor.Properties.PopupWidth = 550;
            this.xcbSupervisor.Properties.ReadOnly = true;
            this.xcbSupervisor.Properties.ValueMember = "ID";
            this.xcbSupervisor.Size = new Size(213, 20);
            toolTipTitleItem3.Text = "Supervisor";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Pick from list.\r\nThis field records which employee/contractor has been appointed as the supervisor for this job.";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.xcbSupervisor.SuperTip = superToolTip3;
            this.xcbSupervisor.TabIndex = 20;
            this.xcbSupervisor.Closed += new ClosedEventHandler(this.xcbSupervisor_Closed);
            this.xcbAllocated.Location = new Point(86, 55);
            this.xcbAllocated.Name = "xcbAllocated";
            this.xcbAllocated.Properties.AppearanceFocused.BackColor = Color.FromArgb(255, 255, 192);
            this.xcbAllocated.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbAllocated.Properties.Buttons.AddRange(new EditorButton[]
            {
            new EditorButton(ButtonPredefines.Combo)
            });
            this.xcbAllocated.Properties.Columns.AddRange(new LookUpColumnInfo[]
            {
            new LookUpColumnInfo("EmpCode", "Code", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("AKA", 200, "Name"),
            new LookUpColumnInfo("FirstNames", "First Names", 100, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("Surname", "Surname", 100, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("EmpID", "Emp ID", 75, FormatType.Numeric, "", true, HorzAlignment.Far)
            });
            this.xcbAllocated.Properties.DataSource = this.bsEmployees;
            this.xcbAllocated.Properties.DisplayMember = "AKA";
            this.xcbAllocated.Properties.DropDownRows = 10;
            this.xcbAllocated.Properties.NullText = "";
            this.xcbAllocated.Properties.PopupWidth = 550;
            this.xcbAllocated.Properties.ReadOnly = true;
            this.xcbAllocated.Properties.ValueMember = "ID";
            this.xcbAllocated.Size = new Size(213, 20);
            toolTipTitleItem4.Text = "Allocated\r\n";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Pick from list.\r\nThis field records which employee/contractor has been allocated this job.";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem4);
            this.xcbAllocated.SuperTip = superToolTip4;
            this.xcbAllocated.TabIndex = 18;
            this.xcbAllocated.Closed += new ClosedEventHandler(this.xcbAllocated_Closed);
            this.xcbRequestedBy.Location = new Point(86, 31);
            this.xcbRequestedBy.Name = "xcbRequestedBy";
            this.xcbRequestedBy.Properties.AppearanceFocused.BackColor = Color.FromArgb(255, 255, 192);
            this.xcbRequestedBy.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbRequestedBy.Properties.Buttons.AddRange(new EditorButton[]
            {
            new EditorButton(ButtonPredefines.Combo)
            });
            this.xcbRequestedBy.Properties.Columns.AddRange(new LookUpColumnInfo[]
            {
            new LookUpColumnInfo("EmpCode", "Code", 50, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("AKA", 150, "Name"),
            new LookUpColumnInfo("FirstNames", "First Names", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("Surname", "Surname", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("EmpID", "Emp ID", 50, FormatType.Numeric, "", true, HorzAlignment.Far)
            });
            this.xcbRequestedBy.Properties.DataSource = this.bsEmployees;
            this.xcbRequestedBy.Properties.DisplayMember = "AKA";
            this.xcbRequestedBy.Properties.DropDownRows = 10;
            this.xcbRequestedBy.Properties.NullText = "";
            this.xcbRequestedBy.Properties.PopupWidth = 550;
            this.xcbRequestedBy.Properties.ReadOnly = true;
            this.xcbRequestedBy.Properties.ValueMember = "ID";
            this.xcbRequestedBy.Size = new Size(213, 20);
            toolTipTitleItem5.Text = "Requested By\r\n";
            toolTipItem5.LeftIndent = 6;
            toolTipItem5.Text = "Pick from list.\r\nThis field records who requested this job be raised. Contact this person if further details are required for this job. ";
            superToolTip5.Items.Add(toolTipTitleItem5);
            superToolTip5.Items.Add(toolTipItem5);
            this.xcbRequestedBy.SuperTip = superToolTip5;
            this.xcbRequestedBy.TabIndex = 17;
            this.xcbRequestedBy.Closed += new ClosedEventHandler(this.xcbRequestedBy_Closed);
            this.xcbBookedInBy.Location = new Point(86, 6);
            this.xcbBookedInBy.Name = "xcbBookedInBy";
            this.xcbBookedInBy.Properties.AppearanceFocused.BackColor = Color.FromArgb(255, 255, 192);
            this.xcbBookedInBy.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbBookedInBy.Properties.Buttons.AddRange(new EditorButton[]
            {
            new EditorButton(ButtonPredefines.Combo)
            });
            this.xcbBookedInBy.Properties.Columns.AddRange(new LookUpColumnInfo[]
            {
            new LookUpColumnInfo("EmpCode", "Code", 50, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("AKA", 150, "Name"),
            new LookUpColumnInfo("FirstNames", "First Names", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("Surname", "Surname", 75, FormatType.None, "", true, HorzAlignment.Near),
            new LookUpColumnInfo("EmpID", "Emp ID", 50, FormatType.Numeric, "", true, HorzAlignment.Far)
            });
            this.xcbBookedInBy.Properties.DataSource = this.bsEmployees;
            this.xcbBookedInBy.Properties.DisplayMember = "AKA";
            this.xcbBookedInBy.Properties.DropDownRows = 10;
            this.xcbBookedInBy.Properties.NullText = "";
            this.xcbBookedInBy.Properties.PopupWidth = 550;
            this.xcbBookedInBy.Properties.ReadOnly = true;
            this.xcbBookedInBy.Properties.ValueMember = "ID";
            this.xcbBookedInBy.Size = new Size(213, 20);
            toolTipTitleItem6.Text = "Raised By\r\n";
            toolTipItem6.LeftIndent = 6;
            toolTipItem6.Text = "Pick from list.\r\nThis field records who created the details of this job. ";
            toolTipTitleItem7.LeftIndent = 6;
            toolTipTitleItem7.Text = "MANDATORY";
            superToolTip6.Items.Add(toolTipTitleItem6);
            superToolTip6.Items.Add(toolTipItem6);
            superToolTip6.Items.Add(obj);
            superToolTip6.Items.Add(toolTipTitleItem7);
            this.xcbBookedInBy.SuperTip = superToolTip6;
            this.xcbBookedInBy.TabIndex = 16;
            this.xcbBookedInBy.Closed += new ClosedEventHandler(this.xcbBookedInBy_Closed);
            this.btnScheduleJob.Appearance.ForeColor = Color.Black;
            this.btnScheduleJob.Appearance.Options.UseForeColor = true;
            this.btnScheduleJob.Image = Resources.calendar_32x32;
            this.btnScheduleJob.ImageLocation = ImageLocation.MiddleLeft;
            this.btnScheduleJob.Location = new Point(879, 273);
            this.btnScheduleJob.LookAndFeel.Style = LookAndFeelStyle.Style3D;
            this.btnScheduleJob.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnScheduleJob.Name = "btnScheduleJob";
            this.btnScheduleJob.Size = new Size(113, 35);
            this.btnScheduleJob.TabIndex = 50;
            this.btnScheduleJob.Text = "Schedule Job";
            this.btnScheduleJob.Visible = false;
            this.btnScheduleJob.Click += new EventHandler(this.btnScheduleJob_Click);
            this.btnSMSJob.Appearance.ForeColor = Color.Black;
            this.btnSMSJob.Appearance.Options.UseForeColor = true;
            this.btnSMSJob.ImageLocation = ImageLocation.MiddleLeft;
            this.btnSMSJob.Location = new Point(1098, 333);
            this.btnSMSJob.LookAndFeel.Style = LookAndFeelStyle.Style3D;
            this.btnSMSJob.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSMSJob.Name = "btnSMSJob";
            this.btnSMSJob.Size = new Size(50, 23);
            this.btnSMSJob.TabIndex = 62;
            this.btnSMSJob.Text = "SMS";
            this.btnSMSJob.Click += new EventHandler(this.btnSMSJob_Click);
            this.btnSWMS.Appearance.BackColor = Color.Green;
            this.btnSWMS.Appearance.BackColor2 = Color.Green;
            this.btnSWMS.Appearance.ForeColor = Color.White;
            this.btnSWMS.Appearance.Options.UseBackColor = true;
            this.btnSWMS.Appearance.Options.UseForeColor = true;
            this.btnSWMS.Location = new Point(1116, 273);
            this.btnSWMS.LookAndFeel.Style = LookAndFeelStyle.Office2003;
            this.btnSWMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSWMS.Name = "btnSWMS";
            this.btnSWMS.Size = new Size(44, 35);
            this.btnSWMS.TabIndex = 67;
            this.btnSWMS.Text = "SWMS";
            this.btnSWMS.ToolTip = "Print Safe Work Method Statement for this job.";
            this.btnSWMS.Visible = false;
            this.btnSWMS.Click += new EventHandler(this.btnSWMS_Click);
            this.btnCreateDocs.Caption = "Create Docs";
            this.btnCreateDocs.Id = 14;
            this.btnCreateDocs.Name = "btnCreateDocs";
            this.btnCreateDocs.ItemClick += new ItemClickEventHandler(this.btnCreateDocs_ItemClick);
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(1159, 734);
            base.ControlBox = false;
            base.Controls.Add(this.btnSWMS);
            base.Controls.Add(this.btnSMSJob);
            base.Controls.Add(this.popAsset);
            base.Controls.Add(this.popClient);
            base.Controls.Add(this.popPeople);
            base.Controls.Add(this.popMeta);
            base.Controls.Add(this.popDates);
            base.Controls.Add(this.popCustomer);
            base.Controls.Add(this.popupPeople);
            base.Controls.Add(this.popupAsset);
            base.Controls.Add(this.popupMeta);
            base.Controls.Add(this.popupClient);
            base.Controls.Add(this.popupDates);
            base.Controls.Add(this.popupCustomer);
            base.Controls.Add(this.btnScheduleJob);
            base.Controls.Add(this.btnAI);
            base.Controls.Add(this.panelDates);
            base.Controls.Add(this.panelEquip);
            base.Controls.Add(this.panelClient);
            base.Controls.Add(this.btnPickingList);
            base.Controls.Add(this.panelJob);
            base.Controls.Add(this.btnTasks);
            base.Controls.Add(this.chkParts);
            base.Controls.Add(this.btnParts);
            base.Controls.Add(this.labelControl1);
            base.Controls.Add(this.spinJobBalance);
            base.Controls.Add(this.panelPeople);
            base.Controls.Add(this.panelParameters);
            base.Controls.Add(this.panelCustomer);
            base.Controls.Add(this.memoDescription);
            base.Controls.Add(this.xtraTabJobs);
            base.Controls.Add(this.barDockControlLeft);
            base.Controls.Add(this.barDockControlRight);
            base.Controls.Add(this.barDockControlBottom);
            base.Controls.Add(this.barDockControlTop);
            base.Name = "BaseJob";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Job Details";
            this.Load += new EventHandler(this.BaseJob_Load);
            ((System.ComponentModel.ISupportInitialize)barManager).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsEmployees).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelJob).EndInit();
            this.panelJob.ResumeLayout(false);
            this.panelJob.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.xcbJobStatus.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsStatus).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.chkSM.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.chkSLA.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbParents.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsParentJobs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbDepartments.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsDepartments).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbCategory.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJobCategories).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbJobType.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJobTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtJobPrefix.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtJobNum.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.chkParts.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.spinJobBalance.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelParameters).EndInit();
            this.panelParameters.ResumeLayout(false);
            this.panelParameters.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.xcbFailureMode.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsFailureModes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbJobLocations.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsLocations).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbCause.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJobCauses).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbChargeType.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsChargeTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbResponse.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsResponses).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbSatisfaction.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelCustomer).EndInit();
            this.panelCustomer.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.memoAddress.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtCustOrderNum.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtCustomerContact.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbCustomer.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsCustomers).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.memoDescription.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xtraTabJobs).EndInit();
            this.xtraTabJobs.ResumeLayout(false);
            this.xtraTabJobNotes.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.splitPanel).EndInit();
            this.splitPanel.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.memoSafetyNotes.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.splitPanel2).EndInit();
            this.splitPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.memoJobNotes.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.memoJobComments.Properties).EndInit();
            this.xTabJobHistory.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgActivities).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJobHistory).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwActivities).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.luEmps).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupStatus).EndInit();
            this.xTabJobsTasks.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgJobTasks).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsTasks).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwJobTasks).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupTaskEmps).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupGLAccount).EndInit();
            this.xTabSWMS.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgSWMS).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsSwms).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwSWMS).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupTasks).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupSOP).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsSOPs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsDocs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit7).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit6).EndInit();
            this.xTabParts.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgParts).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsParts).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwParts).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupStock).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsStockItems).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupStockCodes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupSerial).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsStockSerials).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.LocLUP).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.VehicleLUP).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupBinLoc).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupBay).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupRows).EndInit();
            this.xTabPOs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgPurchaseOrders).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsPurchaseOrders).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwPurchaseOrders).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupSupplier).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsSuppliers).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupFreight).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit4).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit3).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.repositoryItemLookUpEdit5).EndInit();
            this.xTabJobInvoices.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgJobInvoices).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsInvoices).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwJobInvoices).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupInvPO).EndInit();
            this.xTabJobsDocs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgJobDocs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwJobDocs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocType).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsDocType).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocCategory).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsDocCategory).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocGroup).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsDocGroup).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupEquipTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsAssetTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocEmps).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupDocPO).EndInit();
            this.xTabPics.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgJobPics).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJobPics).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwJobPics).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.picEdit).EndInit();
            this.xtabActivities.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.xdgActivityLog).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsActivityLog).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.gvwActivityLog).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupUser).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupCustomer).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.lupEquip).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsTaskTypes).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsTaskStatuses).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsAssets).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsJob).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsGLAccounts).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsCouriers).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsActivityType).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsSatisfactions).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.bsInvoicePrefs).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelDates).EndInit();
            this.panelDates.ResumeLayout(false);
            this.panelDates.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.timePickedUp.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dtePickedUp.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dtePickedUp.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeJobCompleted.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeApproved.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeEquipIn.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobCompleted.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobCompleted.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeQuoted.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteApproved.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteApproved.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteEquipIn.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteEquipIn.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteQuoted.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteQuoted.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeJobIn.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobIn.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobIn.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeInvoiced.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeJobDue.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeRepaired.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteInvoiced.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteInvoiced.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobDue.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteJobDue.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteRepaired.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteRepaired.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.memoActivity.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.timeActivity.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteActivity.Properties.CalendarTimeProperties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.dteActivity.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelEquip).EndInit();
            this.panelEquip.ResumeLayout(false);
            this.panelEquip.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.grpAssetLocation).EndInit();
            this.grpAssetLocation.ResumeLayout(false);
            this.grpAssetLocation.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.memoLocation.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtLat.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtLong.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.grpMeters).EndInit();
            this.grpMeters.ResumeLayout(false);
            this.grpMeters.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.spinCurrentHours.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.spinLastServicedHours.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.spinCurrentKlms.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.spinLastServicedKs.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtEquipDescrip.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbEquipType.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbEquipment.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelClient).EndInit();
            this.panelClient.ResumeLayout(false);
            this.panelClient.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.txtQuoteNum.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtDebtorCode.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.txtClientOrder.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbClients.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupCustomer.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popCustomer).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupClient.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popClient).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupAsset.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popAsset).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupDates.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popDates).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupMeta.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popMeta).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popupPeople.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.popPeople).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.panelPeople).EndInit();
            this.panelPeople.ResumeLayout(false);
            this.panelPeople.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.xcb2ndTech.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbSupervisor.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbAllocated.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbRequestedBy.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.xcbBookedInBy.Properties).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }
    }
}
