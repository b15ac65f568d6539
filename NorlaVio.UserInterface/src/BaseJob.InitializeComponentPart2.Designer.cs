using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraRichEdit;
using DevExpress.XtraGrid;
using DevExpress.XtraPrinting;
using System.Collections.Generic;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using System.Linq;
using NorlaVio.UserInterface.Properties;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        private void InitializeComponentPart2()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BaseJob));
            DevExpress.Utils.SuperToolTip superToolTip12 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem21 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem21 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem12 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem22 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip13 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem23 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem22 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip14 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem24 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem23 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip15 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem25 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem24 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip16 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem26 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem25 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip17 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem27 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem26 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip18 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem28 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem27 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem13 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem29 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip19 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem30 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem28 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem14 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem31 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip20 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem32 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem29 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem15 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem33 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip21 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem34 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem30 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip22 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem35 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem31 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem16 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem36 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip23 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem37 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem32 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip24 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem38 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem33 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem17 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem39 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip25 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem40 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem34 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem18 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem41 = new DevExpress.Utils.ToolTipTitleItem();

            // 
            // btnInvoice
            // 
            btnInvoice.Glyph = ((System.Drawing.Image)(Properties.Resources.invoice));
            btnInvoice.Id = 10;
            btnInvoice.Name = "btnInvoice";
            btnInvoice.ItemClick += new  ItemClickEventHandler(btnInvoice_ItemClick);

            // 
            // btnRaisePO
            // 
            btnRaisePO.Caption = "Raise Purchase Order";
            btnRaisePO.Glyph = ((System.Drawing.Image)(Resources.PurchaseOrder16));
            btnRaisePO.Id = 13;
            btnRaisePO.Name = "btnRaisePO";
            toolTipTitleItem21.Text = "Raise Puchase Order";
            toolTipItem21.LeftIndent = 6;
            toolTipItem21.Text = "Raise Purchase Order/s for all stock items/parts reqired for this job.";
            toolTipTitleItem22.LeftIndent = 6;
            toolTipTitleItem22.Text = "Non-stock items will be ignored.";
            superToolTip12.Items.Add(toolTipTitleItem21);
            superToolTip12.Items.Add(toolTipItem21);
            superToolTip12.Items.Add(toolTipSeparatorItem12);
            superToolTip12.Items.Add(toolTipTitleItem22);
            btnRaisePO.SuperTip = superToolTip12;
            btnRaisePO.ItemClick += new  ItemClickEventHandler(btnRaisePO_ItemClick);

            // 
            // btnPrint
            // 
            btnPrint.Caption = "Print";
            btnPrint.Glyph = ((System.Drawing.Image)(Resources.print_16x16));
            btnPrint.Id = 5;
            btnPrint.LargeGlyph = ((System.Drawing.Image)(Properties.Resources.print_32x32));
            btnPrint.Name = "btnPrint";
            toolTipTitleItem23.Text = "Print";
            toolTipItem22.LeftIndent = 6;
            toolTipItem22.Text = "Print a Job Profile report for this job.";
            superToolTip13.Items.Add(toolTipTitleItem23);
            superToolTip13.Items.Add(toolTipItem22);
            btnPrint.SuperTip = superToolTip13;
            btnPrint.ItemClick += new  ItemClickEventHandler(btnPrint_ItemClick);

            // 
            // mnuReports
            // 
            mnuReports.Caption = "Reports";
            mnuReports.Id = 7;
            mnuReports.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(mnuJobProfile), 
            new LinkPersistInfo(mnuWorkPack),
            new LinkPersistInfo(mnuPartsAvailability),
            new LinkPersistInfo(mnuHistory),
            new LinkPersistInfo(mnuServicesList),
            new LinkPersistInfo(btnCreateDocs)});
            mnuReports.Name = "mnuReports";

            // 
            // mnuJobProfile
            // 
            mnuJobProfile.Caption = "Job Profile";
            mnuJobProfile.Id = 12;
            mnuJobProfile.Name = "mnuJobProfile";
            mnuJobProfile.ItemClick += new  ItemClickEventHandler(mnuProfile_ItemClick);

            // 
            // mnuWorkPack
            // 
            mnuWorkPack.Caption = "Work Pack";
            mnuWorkPack.Id = 11;
            mnuWorkPack.Name = "mnuWorkPack";
            mnuWorkPack.ItemClick += new  ItemClickEventHandler(mnuWorkPack_ItemClick);

            // 
            // mnuPartsAvailability
            // 
            mnuPartsAvailability.Caption = "Parts Availability";
            mnuPartsAvailability.Id = 15;
            mnuPartsAvailability.Name = "mnuPartsAvailability";
            mnuPartsAvailability.ItemClick += new  ItemClickEventHandler(mnuPartsAvailability_ItemClick);

            // 
            // mnuHistory
            // 
            mnuHistory.Caption = "History";
            mnuHistory.Id = 16;
            mnuHistory.Name = "mnuHistory";
            mnuHistory.ItemClick += new  ItemClickEventHandler(mnuHistory_ItemClick);

            // 
            // mnuServicesList
            // 
            mnuServicesList.Caption = "Services List";
            mnuServicesList.Id = 17;
            mnuServicesList.Name = "mnuServicesList";
            mnuServicesList.ItemClick += new  ItemClickEventHandler(mnuServicesList_ItemClick);

            // 
            // btnClose
            // 
            btnClose.Alignment = BarItemLinkAlignment.Right;
            btnClose.Caption = "Close";
            btnClose.Glyph = ((System.Drawing.Image)(Properties.Resources.close_32x32));
            btnClose.Id = 6;
            btnClose.Name = "btnClose";
            toolTipTitleItem24.Text = "Close";
            toolTipItem23.LeftIndent = 6;
            toolTipItem23.Text = "Close this form.";
            superToolTip14.Items.Add(toolTipTitleItem24);
            superToolTip14.Items.Add(toolTipItem23);
            btnClose.SuperTip = superToolTip14;
            btnClose.ItemClick += new  ItemClickEventHandler(btnClose_ItemClick);

            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            barDockControlTop.Location = new System.Drawing.Point(0, 0);

            barDockControlTop.Size = new System.Drawing.Size(1159, 47);

            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            barDockControlBottom.Location = new System.Drawing.Point(0, 734);
            barDockControlBottom.Size = new System.Drawing.Size(1159, 0);

            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            barDockControlLeft.Location = new System.Drawing.Point(0, 47);
            barDockControlLeft.Size = new System.Drawing.Size(0, 687);

            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            barDockControlRight.Location = new System.Drawing.Point(1159, 47);
            barDockControlRight.Size = new System.Drawing.Size(0, 687);

            btnPickingList.Appearance.BackColor = System.Drawing.Color.Green;
            btnPickingList.Appearance.BackColor2 = System.Drawing.Color.Green;
            btnPickingList.Appearance.ForeColor = System.Drawing.Color.White;
            btnPickingList.Appearance.Options.UseBackColor = true;
            btnPickingList.Appearance.Options.UseForeColor = true;
            btnPickingList.Image = ((System.Drawing.Image)(Resources.print_16x16));
            btnPickingList.Location = new System.Drawing.Point(1092, 273);
            btnPickingList.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            btnPickingList.LookAndFeel.UseDefaultLookAndFeel = false;
            btnPickingList.Name = "btnPickingList";
            btnPickingList.Size = new System.Drawing.Size(23, 35);
            btnPickingList.TabIndex = 40;
            btnPickingList.ToolTip = "Print Parts Picking List";
            btnPickingList.Visible = false;
            btnPickingList.Click += new System.EventHandler(this.btnPickingList_Click);
            // 
            // bsEmployees
            // 
            bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // panelJob
            // 
            panelJob.Appearance.BackColor = System.Drawing.Color.White;
            panelJob.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
            panelJob.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            panelJob.Appearance.Options.UseBackColor = true;
            panelJob.Controls.Add(labelControl20);
            panelJob.Controls.Add(btnParentJob);
            panelJob.Controls.Add(labelControl14);
            panelJob.Controls.Add(labelControl4);
            panelJob.Controls.Add(labelControl15);
            panelJob.Controls.Add(labelControl16);
            panelJob.Controls.Add(xcbJobStatus);
            panelJob.Controls.Add(chkSM);
            panelJob.Controls.Add(chkSLA);
            panelJob.Controls.Add(xcbParents);
            panelJob.Controls.Add(xcbDepartments);
            panelJob.Controls.Add(xcbCategory);
            panelJob.Controls.Add(xcbJobType);
            panelJob.Controls.Add(txtJobPrefix);
            panelJob.Controls.Add(txtJobNum);
            panelJob.Location = new System.Drawing.Point(1, 38);
            panelJob.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            panelJob.LookAndFeel.UseDefaultLookAndFeel = false;
            panelJob.Name = "panelJob";
            panelJob.Size = new System.Drawing.Size(352, 146);
            panelJob.TabIndex = 30;

            //
            // labelControl20
            //
            labelControl20.Appearance.ForeColor = System.Drawing.Color.Red;
            labelControl20.Location = new System.Drawing.Point(19, 111);
            labelControl20.Name = "labelControl20";
            labelControl20.Size = new System.Drawing.Size(58, 13);
            labelControl20.TabIndex = 15;
            labelControl20.Text = "Job Status: ";

            //
            // btnParentJob
            //
            btnParentJob.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 192, 128);
            btnParentJob.Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 128, 0);
            btnParentJob.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            btnParentJob.Appearance.Options.UseBackColor = true;
            btnParentJob.Location = new System.Drawing.Point(263, 8);
            btnParentJob.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            btnParentJob.LookAndFeel.UseDefaultLookAndFeel = false;
            btnParentJob.Name = "btnParentJob";
            btnParentJob.Size = new System.Drawing.Size(66, 22);
            btnParentJob.TabIndex = 7;
            btnParentJob.Text = "Parent Job";
            btnParentJob.Click += new System.EventHandler(btnParentJob_Click);

            // 
            // labelControl14
            // 
            labelControl14.Appearance.ForeColor = System.Drawing.Color.Black;
            labelControl14.Location = new System.Drawing.Point(19, 84);
            labelControl14.Name = "labelControl14";
            labelControl14.Size = new System.Drawing.Size(64, 13);
            labelControl14.TabIndex = 14;
            labelControl14.Text = "Department: ";
            // 
            // labelControl4
            // 
            labelControl4.Appearance.ForeColor = System.Drawing.Color.Black;
            labelControl4.Location = new System.Drawing.Point(19, 61);
            labelControl4.Name = "labelControl4";
            labelControl4.Size = new System.Drawing.Size(72, 13);
            labelControl4.TabIndex = 14;
            labelControl4.Text = "Job Category: ";
            // 
            // labelControl15
            // 
            labelControl15.Appearance.ForeColor = System.Drawing.Color.Red;
            labelControl15.Location = new System.Drawing.Point(19, 35);
            labelControl15.Name = "labelControl15";
            labelControl15.Size = new System.Drawing.Size(51, 13);
            labelControl15.TabIndex = 14;
            labelControl15.Text = "Job Type: ";
            // 
            // labelControl16
            // 
            labelControl16.Appearance.ForeColor = System.Drawing.Color.Red;
            labelControl16.Location = new System.Drawing.Point(19, 9);
            labelControl16.Name = "labelControl16";
            labelControl16.Size = new System.Drawing.Size(35, 13);
            labelControl16.TabIndex = 14;
            labelControl16.Text = "Job #: ";
            // 
            // xcbJobStatus
            // 
            xcbJobStatus.Location = new System.Drawing.Point(95, 106);
            xcbJobStatus.Name = "xcbJobStatus";
            xcbJobStatus.Properties.Appearance.BackColor = System.Drawing.Color.Red;
            xcbJobStatus.Properties.Appearance.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            xcbJobStatus.Properties.Appearance.ForeColor = System.Drawing.Color.Yellow;
            xcbJobStatus.Properties.Appearance.Options.UseBackColor = true;
            xcbJobStatus.Properties.Appearance.Options.UseFont = true;
            xcbJobStatus.Properties.Appearance.Options.UseForeColor = true;
            xcbJobStatus.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbJobStatus.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobStatus", "Job Status", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusID", "StatusID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            xcbJobStatus.Properties.DataSource = this.bsStatus;
            xcbJobStatus.Properties.DisplayMember = "JobStatus";
            xcbJobStatus.Properties.DropDownRows = 15;
            xcbJobStatus.Properties.NullText = "";
            xcbJobStatus.Properties.PopupWidth = 275;
            xcbJobStatus.Properties.ReadOnly = true;
            xcbJobStatus.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            xcbJobStatus.Properties.ValueMember = "ID";
            xcbJobStatus.Size = new System.Drawing.Size(203, 26);
            toolTipTitleItem25.Text = "Status\r\n";
            toolTipItem24.LeftIndent = 6;
            toolTipItem24.Text = "Pick from list.\r\n(eg: Pending, Urgent, Work in Progress (WIP), Awaiting Parts,...)" +
    "\r\n";
            superToolTip15.Items.Add(toolTipTitleItem25);
            superToolTip15.Items.Add(toolTipItem24);
            xcbJobStatus.SuperTip = superToolTip15;
            xcbJobStatus.TabIndex = 5;

            // 
            // bsStatus
            // 
            bsStatus.DataSource = typeof(NorlaVio.BusinessEntities.JobStatuses);
            // 
            // chkSM
            // 
            chkSM.Location = new System.Drawing.Point(268, 80);
            chkSM.Name = "chkSM";
            chkSM.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            chkSM.Properties.Appearance.ForeColor = System.Drawing.Color.ForestGreen;
            chkSM.Properties.Appearance.Options.UseFont = true;
            chkSM.Properties.Appearance.Options.UseForeColor = true;
            chkSM.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            chkSM.Properties.AppearanceFocused.Options.UseBackColor = true;
            chkSM.Properties.Caption = "SM";
            chkSM.Properties.ReadOnly = true;
            chkSM.Size = new System.Drawing.Size(49, 19);
            toolTipTitleItem26.Text = "Scheduled Maintenance (SM)\r\n";
            toolTipItem25.LeftIndent = 6;
            toolTipItem25.Text = "Check this field to indicate that this work order forms part of a scheduled maint" +
    "enance program.";
            superToolTip16.Items.Add(toolTipTitleItem26);
            superToolTip16.Items.Add(toolTipItem25);
            chkSM.SuperTip = superToolTip16;
            chkSM.TabIndex = 8;
            // 
            // chkSLA
            // 
            chkSLA.Location = new System.Drawing.Point(268, 58);
            chkSLA.Name = "chkSLA";
            chkSLA.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            chkSLA.Properties.Appearance.ForeColor = System.Drawing.Color.RoyalBlue;
            chkSLA.Properties.Appearance.Options.UseFont = true;
            chkSLA.Properties.Appearance.Options.UseForeColor = true;
            chkSLA.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            chkSLA.Properties.AppearanceFocused.Options.UseBackColor = true;
            chkSLA.Properties.Caption = "SLA";
            chkSLA.Properties.ReadOnly = true;
            chkSLA.Size = new System.Drawing.Size(52, 19);
            toolTipTitleItem27.Text = "Service Level Agreement (SLA)\r\n";
            toolTipItem26.LeftIndent = 6;
            toolTipItem26.Text = "Check this field to indicate that this work order forms parts of an Service Leve" +
    "l Agreement or  contract.";
            superToolTip17.Items.Add(toolTipTitleItem27);
            superToolTip17.Items.Add(toolTipItem26);
            chkSLA.SuperTip = superToolTip17;
            chkSLA.TabIndex = 7;
            // 
            // xcbParents
            // 
            xcbParents.Location = new System.Drawing.Point(249, 35);
            xcbParents.Name = "xcbParents";
            xcbParents.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            xcbParents.Properties.Appearance.Options.UseFont = true;
            xcbParents.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            xcbParents.Properties.AppearanceFocused.Options.UseBackColor = true;
            xcbParents.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbParents.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            xcbParents.Properties.DataSource = this.bsParentJobs;
            xcbParents.Properties.DisplayMember = "JobNum";
            xcbParents.Properties.DropDownRows = 20;
            xcbParents.Properties.NullText = "";
            xcbParents.Properties.PopupWidth = 700;
            xcbParents.Properties.ReadOnly = true;
            xcbParents.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            xcbParents.Properties.ValueMember = "ID";
            xcbParents.Size = new System.Drawing.Size(97, 20);
            toolTipTitleItem28.Text = "Parent Job\r\n";
            toolTipItem27.LeftIndent = 6;
            toolTipItem27.Text = "Indicates a parent job for the current job. (Not all jobs have parents).";
            toolTipTitleItem29.LeftIndent = 6;
            toolTipTitleItem29.Text = "There will be a delay while loading all job data";
            superToolTip18.Items.Add(toolTipTitleItem28);
            superToolTip18.Items.Add(toolTipItem27);
            superToolTip18.Items.Add(toolTipSeparatorItem13);
            superToolTip18.Items.Add(toolTipTitleItem29);
            this.xcbParents.SuperTip = superToolTip18;
            this.xcbParents.TabIndex = 6;
            this.xcbParents.Enter += new System.EventHandler(this.xcbParents_Enter);
            // 
            // bsParentJobs
            // 
            this.bsParentJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbDepartments
            // 
            this.xcbDepartments.Location = new System.Drawing.Point(95, 82);
            this.xcbDepartments.Name = "xcbDepartments";
            this.xcbDepartments.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbDepartments.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbDepartments.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDepartments.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Department", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDepartments.Properties.DataSource = this.bsDepartments;
            this.xcbDepartments.Properties.DisplayMember = "Name";
            this.xcbDepartments.Properties.DropDownRows = 20;
            this.xcbDepartments.Properties.NullText = "";
            this.xcbDepartments.Properties.PopupWidth = 450;
            this.xcbDepartments.Properties.ReadOnly = true;
            this.xcbDepartments.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbDepartments.Properties.ValueMember = "ID";
            this.xcbDepartments.Size = new System.Drawing.Size(146, 20);
            toolTipTitleItem30.Text = "Department\r\n";
            toolTipItem28.LeftIndent = 6;
            toolTipItem28.Text = "Select from a list. Another arbitrary method for grouping or allocating jobs.";
            toolTipTitleItem31.LeftIndent = 6;
            toolTipTitleItem31.Text = "May be ignored.";
            superToolTip19.Items.Add(toolTipTitleItem30);
            superToolTip19.Items.Add(toolTipItem28);
            superToolTip19.Items.Add(toolTipSeparatorItem14);
            superToolTip19.Items.Add(toolTipTitleItem31);
            this.xcbDepartments.SuperTip = superToolTip19;
            this.xcbDepartments.TabIndex = 4;
            // 
            // bsDepartments
            // 
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // xcbCategory
            // 
            this.xcbCategory.Location = new System.Drawing.Point(96, 58);
            this.xcbCategory.Name = "xcbCategory";
            this.xcbCategory.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbCategory.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Category", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCategory.Properties.DataSource = this.bsJobCategories;
            this.xcbCategory.Properties.DisplayMember = "Description";
            this.xcbCategory.Properties.DropDownRows = 20;
            this.xcbCategory.Properties.NullText = "";
            this.xcbCategory.Properties.PopupWidth = 450;
            this.xcbCategory.Properties.ReadOnly = true;
            this.xcbCategory.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbCategory.Properties.ValueMember = "ID";
            this.xcbCategory.Size = new System.Drawing.Size(146, 20);
            toolTipTitleItem32.Text = "Job Category\r\n";
            toolTipItem29.LeftIndent = 6;
            toolTipItem29.Text = "Select from a list to further define this job.";
            toolTipTitleItem33.LeftIndent = 6;
            toolTipTitleItem33.Text = "Job Categories are sub-sets of Job Types.";
            superToolTip20.Items.Add(toolTipTitleItem32);
            superToolTip20.Items.Add(toolTipItem29);
            superToolTip20.Items.Add(toolTipSeparatorItem15);
            superToolTip20.Items.Add(toolTipTitleItem33);
            this.xcbCategory.SuperTip = superToolTip20;
            this.xcbCategory.TabIndex = 3;
            // 
            // bsJobCategories
            // 
            this.bsJobCategories.DataSource = typeof(NorlaVio.BusinessEntities.JobCategory);
            // 
            // xcbJobType
            // 
            this.xcbJobType.Location = new System.Drawing.Point(96, 35);
            this.xcbJobType.Name = "xcbJobType";
            this.xcbJobType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbJobType.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbJobType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TypeCode", "Type Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Timed", "Timed", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Rate", "Rate", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLAccount", "GL Account", 75, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobTypeID", "Job Type ID", 25, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AIForm1", "AIForm1", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AIForm2", "AIForm2", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default)});
            this.xcbJobType.Properties.DataSource = this.bsJobTypes;
            this.xcbJobType.Properties.DisplayMember = "Description";
            this.xcbJobType.Properties.DropDownRows = 20;
            this.xcbJobType.Properties.NullText = "";
            this.xcbJobType.Properties.PopupWidth = 450;
            this.xcbJobType.Properties.ReadOnly = true;
            this.xcbJobType.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbJobType.Properties.ValueMember = "ID";
            this.xcbJobType.Size = new System.Drawing.Size(146, 20);
            toolTipTitleItem34.Text = "Job Type\r\n";
            toolTipItem30.LeftIndent = 6;
            toolTipItem30.Text = "MANDATORY.\r\nPick from list\r\n(eg: On-Site, Workshop, Tentative, SLA)";
            superToolTip21.Items.Add(toolTipTitleItem34);
            superToolTip21.Items.Add(toolTipItem30);
            this.xcbJobType.SuperTip = superToolTip21;
            this.xcbJobType.TabIndex = 2;
            this.xcbJobType.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbJobType_Closed);
            // 
            // bsJobTypes
            // 
            this.bsJobTypes.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
            // 
            // txtJobPrefix
            // 
            this.txtJobPrefix.EditValue = "";
            this.txtJobPrefix.Location = new System.Drawing.Point(96, 5);
            this.txtJobPrefix.Name = "txtJobPrefix";
            this.txtJobPrefix.Properties.Appearance.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtJobPrefix.Properties.Appearance.Options.UseFont = true;
            this.txtJobPrefix.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtJobPrefix.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtJobPrefix.Properties.ReadOnly = true;
            this.txtJobPrefix.Size = new System.Drawing.Size(20, 26);
            this.txtJobPrefix.TabIndex = 0;
            this.txtJobPrefix.Visible = false;
            // 
            // txtJobNum
            // 
            this.txtJobNum.EditValue = "";
            this.txtJobNum.Location = new System.Drawing.Point(117, 5);
            this.txtJobNum.Name = "txtJobNum";
            this.txtJobNum.Properties.Appearance.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtJobNum.Properties.Appearance.Options.UseFont = true;
            this.txtJobNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtJobNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtJobNum.Properties.ReadOnly = true;
            this.txtJobNum.Size = new System.Drawing.Size(97, 26);

            toolTipTitleItem35.Text = "Job Number";
            toolTipItem31.LeftIndent = 6;
            toolTipItem31.Text = resources.GetString("toolTipItem22.Text");
            toolTipTitleItem36.LeftIndent = 6;
            toolTipTitleItem36.Text = "MANDATORY";
            superToolTip22.Items.Add(toolTipTitleItem35);
            superToolTip22.Items.Add(toolTipItem31);
            superToolTip22.Items.Add(toolTipSeparatorItem16);
            superToolTip22.Items.Add(toolTipTitleItem36);
            this.txtJobNum.SuperTip = superToolTip22;
            this.txtJobNum.TabIndex = 1;
            // 
            // btnTasks
            // 
            this.btnTasks.Image = global::NorlaVio.UserInterface.Properties.Resources.task_32x32;
            this.btnTasks.Location = new System.Drawing.Point(879, 349);
            this.btnTasks.Name = "btnTasks";
            this.btnTasks.Size = new System.Drawing.Size(113, 34);
            toolTipTitleItem37.Text = "Add Task";
            toolTipItem32.LeftIndent = 6;
            toolTipItem32.Text = "Add a new task to the current job.";
            superToolTip23.Items.Add(toolTipTitleItem37);
            superToolTip23.Items.Add(toolTipItem32);
            this.btnTasks.SuperTip = superToolTip23;
            this.btnTasks.TabIndex = 43;
            this.btnTasks.Text = "Task";
            this.btnTasks.Click += new System.EventHandler(this.btnTasks_Click);
            // 
            // chkParts
            // 
            this.chkParts.Location = new System.Drawing.Point(996, 317);
            this.chkParts.MenuManager = barManager;
            this.chkParts.Name = "chkParts";
            this.chkParts.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.chkParts.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.chkParts.Properties.Caption = "Parts required";
            this.chkParts.Properties.ReadOnly = true;
            this.chkParts.Size = new System.Drawing.Size(122, 19);
            toolTipTitleItem38.Text = "Parts required";
            toolTipItem33.LeftIndent = 6;
            toolTipItem33.Text = "Tick if any parts are required to complete this job";
            toolTipTitleItem39.LeftIndent = 6;
            toolTipTitleItem39.Text = "Enables extra functionality.";
            superToolTip24.Items.Add(toolTipTitleItem38);
            superToolTip24.Items.Add(toolTipItem33);
            superToolTip24.Items.Add(toolTipSeparatorItem17);
            superToolTip24.Items.Add(toolTipTitleItem39);
            this.chkParts.SuperTip = superToolTip24;
            this.chkParts.TabIndex = 41;
            this.chkParts.ToolTip = "Are parts required for this job?";
            this.chkParts.CheckedChanged += new System.EventHandler(this.chkParts_CheckedChanged);
            // 
            // btnParts
            // 
            this.btnParts.Appearance.BackColor = System.Drawing.Color.Green;
            this.btnParts.Appearance.BackColor2 = System.Drawing.Color.Green;
            this.btnParts.Appearance.ForeColor = System.Drawing.Color.White;
            this.btnParts.Appearance.Options.UseBackColor = true;
            this.btnParts.Appearance.Options.UseForeColor = true;
            this.btnParts.Enabled = false;
            this.btnParts.Image = global::NorlaVio.UserInterface.Properties.Resources.technology_32x32;
            this.btnParts.Location = new System.Drawing.Point(996, 273);
            this.btnParts.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnParts.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnParts.Name = "btnParts";
            this.btnParts.Size = new System.Drawing.Size(95, 35);
            this.btnParts.TabIndex = 39;
            this.btnParts.Text = "Parts";
            this.btnParts.Visible = false;
            this.btnParts.Click += new System.EventHandler(this.btnParts_Click);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(996, 343);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(64, 13);
            this.labelControl1.TabIndex = 46;
            this.labelControl1.Text = "Job Balance: ";
            this.labelControl1.Visible = false;
            // 
            // spinJobBalance
            // 
            this.spinJobBalance.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinJobBalance.Location = new System.Drawing.Point(996, 361);
            this.spinJobBalance.MenuManager = barManager;
            this.spinJobBalance.Name = "spinJobBalance";
            this.spinJobBalance.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton() });
            this.spinJobBalance.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinJobBalance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinJobBalance.Size = new System.Drawing.Size(108, 20);
            this.spinJobBalance.TabIndex = 45;
            this.spinJobBalance.Visible = false;
            // 
            // panelParameters
            // 
            this.panelParameters.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.panelParameters.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
            this.panelParameters.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelParameters.Appearance.Options.UseBackColor = true;
            this.panelParameters.Controls.Add(this.xcbFailureMode);
            this.panelParameters.Controls.Add(this.labelControl23);
            this.panelParameters.Controls.Add(this.xcbJobLocations);
            this.panelParameters.Controls.Add(this.label21);
            this.panelParameters.Controls.Add(this.xcbCause);
            this.panelParameters.Controls.Add(this.xcbChargeType);
            this.panelParameters.Controls.Add(this.xcbResponse);
            this.panelParameters.Controls.Add(this.label8);
            this.panelParameters.Controls.Add(this.label7);
            this.panelParameters.Controls.Add(this.label6);
            this.panelParameters.Controls.Add(this.xcbSatisfaction);
            this.panelParameters.Location = new System.Drawing.Point(244, 273);
            this.panelParameters.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.panelParameters.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelParameters.Name = "panelParameters";
            this.panelParameters.Size = new System.Drawing.Size(259, 130);
            this.panelParameters.TabIndex = 36;
            // 
            // xcbFailureMode
            // 
            this.xcbFailureMode.Location = new System.Drawing.Point(75, 51);
            this.xcbFailureMode.Name = "xcbFailureMode";
            this.xcbFailureMode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbFailureMode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbFailureMode.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbFailureMode.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Failure Mode"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FailureCode", 75, "Code")});
            this.xcbFailureMode.Properties.DataSource = this.bsFailureModes;
            this.xcbFailureMode.Properties.DisplayMember = "Description";
            this.xcbFailureMode.Properties.DropDownRows = 20;
            this.xcbFailureMode.Properties.NullText = "";
            this.xcbFailureMode.Properties.PopupWidth = 250;
            this.xcbFailureMode.Properties.ReadOnly = true;
            this.xcbFailureMode.Properties.ValueMember = "ID";
            this.xcbFailureMode.Size = new System.Drawing.Size(179, 20);
            toolTipTitleItem40.Text = "Failure Mode";
            toolTipItem34.LeftIndent = 6;
            toolTipItem34.Text = "Select from list.\r\nIndicates a failure mode for the item being repaired.";
            toolTipTitleItem41.LeftIndent = 6;
            toolTipTitleItem41.Text = "Only used if you have instituted FMEA in your organisation";
            superToolTip25.Items.Add(toolTipTitleItem40);
            superToolTip25.Items.Add(toolTipItem34);
            superToolTip25.Items.Add(toolTipSeparatorItem18);
            superToolTip25.Items.Add(toolTipTitleItem41);
            this.xcbFailureMode.SuperTip = superToolTip25;
            this.xcbFailureMode.TabIndex = 2;
            // 
            // bsFailureModes
            // 
            this.bsFailureModes.DataSource = typeof(NorlaVio.BusinessEntities.FailureMode);
            // 
            // labelControl23
            // 
            this.labelControl23.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl23.Location = new System.Drawing.Point(25, 103);
            this.labelControl23.Name = "labelControl23";
            this.labelControl23.Size = new System.Drawing.Size(47, 13);
            this.labelControl23.TabIndex = 48;
            this.labelControl23.Text = "Location: ";
            // 
            // xcbJobLocations
            // 
            this.xcbJobLocations.Location = new System.Drawing.Point(75, 99);
            this.xcbJobLocations.Name = "xcbJobLocations";
            this.xcbJobLocations.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbJobLocations.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbJobLocations.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobLocations.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Location", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationCode", "Location Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJobLocations.Properties.DataSource = this.bsLocations;
            this.xcbJobLocations.Properties.DisplayMember = "Name";
            this.xcbJobLocations.Properties.DropDownRows = 5;
            this.xcbJobLocations.Properties.NullText = "";
            this.xcbJobLocations.Properties.PopupWidth = 200;
            this.xcbJobLocations.Properties.ReadOnly = true;
            this.xcbJobLocations.Properties.ValueMember = "ID";
            this.xcbJobLocations.Size = new System.Drawing.Size(179, 20);
        }
    }
}
