using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraNavBar;

using DevExpress.XtraPrinting;
using System.Xml.XPath;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.Skins;
using NorlaVio.UserInterface;
using NorlaVio.Import;

namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {
        #region Designer
        /// <summary>
        /// Configures the toolbar buttons, status bar, report menus and side navigation.
        /// StatusBarLinks is reused for menu links too, and navMain starts hidden.
        /// </summary>
        private void InitializeComponentPart4()
        {
            DevExpress.Utils.SuperToolTip superToolTip31 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem31 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip32 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem32 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip33 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem33 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip34 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem34 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip35 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem35 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip36 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem36 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip37 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem37 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.XtraBars.LinkPersistInfo[] StatusBarLinks; DevExpress.XtraEditors.Controls.EditorButton[] ComboEditor; object[] ComboItems; 
            
            // btnProjects
            // 
            toolTipTitleItem31.Text = "Projects";
            superToolTip31.Items.Add(toolTipTitleItem31);
            this.btnProjects.SuperTip = superToolTip31;
            this.btnProjects.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnProjects_ItemClick);
            //
            // btnBrowseCustomers
            //
            this.btnBrowseCustomers.Caption = "Customers";
            this.btnBrowseCustomers.Glyph = global::NorlaVio.Properties.Resources.People;
            this.btnBrowseCustomers.Id = 3;
            this.btnBrowseCustomers.ImageIndex = 0;
            this.btnBrowseCustomers.Name = "btnBrowseCustomers";
            //
            // BrowseCustomers
            //
            toolTipTitleItem32.Text = "Customers";
            superToolTip32.Items.Add(toolTipTitleItem32);
            this.btnBrowseCustomers.SuperTip = superToolTip32;
            this.btnBrowseCustomers.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BrowseCustomers_Click);
            //
            // BrowseEquip
            //
            this.btnEquipment.Caption = "Assets";
            this.btnEquipment.Glyph = global::NorlaVio.Properties.Resources.BrowseEquip1;
            this.btnEquipment.Id = 8;
            this.btnEquipment.ImageIndex = 55;
            this.btnEquipment.Name = "btnEquipment";
            //
            // btnEquipment
            //
            toolTipTitleItem33.Text = "Assets\r\n";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "(Equipment, Machinery, Furniture, Buildings, Facilities, etc)";
            superToolTip33.Items.Add(toolTipTitleItem33);
            superToolTip33.Items.Add(toolTipItem4);
            this.btnEquipment.SuperTip = superToolTip33;
            this.btnEquipment.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BrowseEquip_Click);
            //
            // btnWorkOrders
            //
            this.btnWorkOrders.Caption = "Jobs";
            this.btnWorkOrders.Glyph = global::NorlaVio.Properties.Resources.Tools;
            this.btnWorkOrders.Id = 9;
            this.btnWorkOrders.ImageIndex = 95;
            this.btnWorkOrders.Name = "btnWorkOrders";
            //
            // btnWorkOrders
            //
            toolTipTitleItem34.Text = "Jobs\r\n";
            superToolTip34.Items.Add(toolTipTitleItem34);
            this.btnWorkOrders.SuperTip = superToolTip34;
            this.btnWorkOrders.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BrowseJobs_ItemClick);
            //
            // btnQuotes
            //
            this.btnQuotes.Caption = "Quotes";
            this.btnQuotes.Glyph = global::NorlaVio.Properties.Resources.Q2_24;
            this.btnQuotes.Id = 322;
            this.btnQuotes.Name = "btnQuotes";
            this.btnQuotes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnQuotes_ItemClick);
            //
            // btnPrestarts
            // 
            this.btnPrestarts.Caption = "Inspections";
            this.btnPrestarts.Glyph = global::NorlaVio.Properties.Resources.checklist32;
            this.btnPrestarts.Id = 249;
            this.btnPrestarts.Name = "btnPrestarts";
            this.btnPrestarts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrestarts_ItemClick);
            // 
            // btnTimesheets
            // 
            this.btnTimesheets.Caption = "Timesheets";
            this.btnTimesheets.Glyph = global::NorlaVio.Properties.Resources.punchclock2_32x32;
            this.btnTimesheets.Id = 248;
            this.btnTimesheets.Name = "btnTimesheets";
            this.btnTimesheets.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnTimeSheets_ItemClick);
            //
            // btnScheduler
            //
            this.btnScheduler.Caption = "Scheduler";
            this.btnScheduler.Glyph = global::NorlaVio.Properties.Resources.Calendar_32;
            this.btnScheduler.Id = 10;
            this.btnScheduler.Name = "btnScheduler";
            //
            // btnScheduler
            //
            toolTipTitleItem35.Text = "Scheduler";
            superToolTip35.Items.Add(toolTipTitleItem35);
            this.btnScheduler.SuperTip = superToolTip35;
            this.btnScheduler.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnScheduler_ItemClick);
            //
            // btnStockControl
            //
            this.btnStockControl.Caption = "Stock Control";
            this.btnStockControl.Glyph = global::NorlaVio.Properties.Resources.stock_control;
            this.btnStockControl.Id = 138;
            this.btnStockControl.Name = "btnStockControl";
            //
            // btnStockControl
            //
            toolTipTitleItem36.Text = "Stock Control";
            superToolTip36.Items.Add(toolTipTitleItem36);
            this.btnStockControl.SuperTip = superToolTip36;
            this.btnStockControl.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnStockControl_ItemClick);

            // btnEmployees
            // 
            this.btnEmployees.Caption = "People";
            this.btnEmployees.Glyph = global::NorlaVio.Properties.Resources.Crew32;
            this.btnEmployees.Id = 208;
            this.btnEmployees.ItemAppearance.Normal.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnEmployees.ItemAppearance.Normal.Options.UseFont = true;
            this.btnEmployees.Name = "btnEmployees";
            this.btnEmployees.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEmployees_ItemClick);
            //
            // btnDocs
            //
            this.btnDocs.Caption = "Documents";
            this.btnDocs.Glyph = global::NorlaVio.Properties.Resources.KnowledgeBase1;
            this.btnDocs.Id = 139;
            this.btnDocs.Name = "btnDocs";
            this.btnDocs.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDocs_ItemClick);
            //
            // btnPhoneCall
            //
            this.btnPhoneCall.Caption = "Phone Call";
            this.btnPhoneCall.Glyph = global::NorlaVio.Properties.Resources.Phone2;
            this.btnPhoneCall.Id = 311;
            this.btnPhoneCall.Name = "btnPhoneCall";
            this.btnPhoneCall.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPhoneCall_ItemClick);
            //
            // btnSMS
            //
            this.btnSMS.Caption = "SMS";
            this.btnSMS.Glyph = global::NorlaVio.Properties.Resources.SMS32;
            this.btnSMS.Id = 337;
            this.btnSMS.Name = "btnSMS";
            this.btnSMS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSMS_ItemClick);
            //
            // btnToDo
            //
            this.btnToDo.Caption = "ToDo";
            this.btnToDo.Glyph = global::NorlaVio.Properties.Resources.showtestreport_32x32;
            this.btnToDo.Id = 338;
            this.btnToDo.Name = "btnToDo";
            this.btnToDo.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnToDo_ItemClick);
            //
            // btnExit
            //
            this.btnExit.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnExit.Caption = "Exit";
            this.btnExit.Glyph = global::NorlaVio.Properties.Resources.close_32x32;
            this.btnExit.Id = 7;
            this.btnExit.Name = "btnExit";
            //
            // btnExit
            //
            toolTipTitleItem37.Text = "Exit NorlaVio\r\n";
            superToolTip37.Items.Add(toolTipTitleItem37);
            this.btnExit.SuperTip = superToolTip37;
            this.btnExit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnExit_ItemClick);
            //
            // Status Bar
            //
            this.StatusBar.BarName = "Custom 3";
            this.StatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom;
            this.StatusBar.DockCol = 0;
            this.StatusBar.DockRow = 0;
            this.StatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom;
            StatusBarLinks = new DevExpress.XtraBars.LinkPersistInfo[] {
                new DevExpress.XtraBars.LinkPersistInfo(this.StatusCopyright),
                new DevExpress.XtraBars.LinkPersistInfo(this.StatusUser),
                new DevExpress.XtraBars.LinkPersistInfo(this.barRego),
                new DevExpress.XtraBars.LinkPersistInfo(this.barDatabase)
            };
            this.StatusBar.LinksPersistInfo.AddRange(StatusBarLinks);
            this.StatusBar.OptionsBar.AllowQuickCustomization = false;
            this.StatusBar.OptionsBar.DrawDragBorder = false;
            this.StatusBar.OptionsBar.UseWholeRow = true;
            this.StatusBar.Text = "Custom 3";
            this.StatusCopyright.Caption = "NorlaVio® All rights reserved  Brightline Software ";
            this.StatusCopyright.Id = 4;
            this.StatusCopyright.Name = "StatusCopyright";
            this.StatusCopyright.TextAlignment = System.Drawing.StringAlignment.Near;
            this.StatusUser.Caption = "User: ";
            this.StatusUser.Id = 5;
            this.StatusUser.Name = "StatusUser";
            this. StatusUser.TextAlignment = System.Drawing.StringAlignment.Near;
            this.barRego.Caption = "Registered to: ";
            this.barRego.Id    = 6;
            this.barRego.Name  = "barRego";
            this.barRego.TextAlignment = System.Drawing.StringAlignment.Near;
            this.barDatabase.Caption = "Database: ";
            this.barDatabase.Id = 107;
            this.barDatabase.Name = "barDatabase";
            this.barDatabase.TextAlignment = System.Drawing.StringAlignment.Near;
            //
            // barDockControlTop
            //
            this.barDockControlTop.Appearance.BackColor = System.Drawing.Color.White;
            this.barDockControlTop.Appearance.Options.UseBackColor = true;
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1032, 82);
            //
            // barDockControlLeft
            //
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 82);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 582);
            //
            // barDockControlRight
            //
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1032, 82);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 582);
            //
            // barDockControlBottom
            //
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 664);
            this.barDockControlBottom.Size = new System.Drawing.Size(1032, 22);
            //
            // mnuReports
            //
            this.mnuReports.Caption = "Reports";
            this.mnuReports.Id = 20;
            StatusBarLinks = new DevExpress.XtraBars.LinkPersistInfo[] {
                new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem8, true)
            };
            this.mnuReports.LinksPersistInfo.AddRange(StatusBarLinks);
            this.mnuReports.Name = "mnuReports";
            //
            // barSubItem8
            //
            this.barSubItem8.Caption = "Statistical Reports";
            this.barSubItem8.Enabled = false;
            this.barSubItem8.Id = 58;
            this.barSubItem8.ImageIndex = 18;
            this.barSubItem8.Name = "barSubItem8";
            this.barSubItem8.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            //
            // mnuEmployeeTypes
            //
            this.mnuEmployeeTypes.Caption = "Employee Types";
            this.mnuEmployeeTypes.Id = 38;
            this.mnuEmployeeTypes.Name = "mnuEmployeeTypes";
            //
            // mnuEmployeeGroups
            // 
            this.mnuEmployeeGroups.Caption = "Employee Groups";
            this.mnuEmployeeGroups.Id = 39;
            this.mnuEmployeeGroups.Name = "mnuEmployeeGroups";
            //
            // barSubItem1
            //
            this.barSubItem1.Caption = "Documents";
            this.barSubItem1.Id = 43;
            this.barSubItem1.Name = "barSubItem1";
            //
            // mnuBrowseReceipts
            //
            this.mnuBrowseReceipts.Caption = "Browse Receipts";
            this.mnuBrowseReceipts.Id = 48;
            this.mnuBrowseReceipts.ImageIndex = 65;
            this.mnuBrowseReceipts.Name = "mnuBrowseReceipts";
            //
            // mnuRaiseInvoice
            //
            this.mnuRaiseInvoice.Caption = "Raise New Invoice";
            this.mnuRaiseInvoice.Id = 49;
            this.mnuRaiseInvoice.ImageIndex = 19;
            this.mnuRaiseInvoice.Name = "mnuRaiseInvoice";
            this.mnuRaiseInvoice.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuRaiseInvoice_ItemClick);
            //
            // mnuRaiseReceipt
            //
            this.mnuRaiseReceipt.Caption = "Raise New Receipt";
            this.mnuRaiseReceipt.Id = 50;
            this.mnuRaiseReceipt.ImageIndex = 94;
            this.mnuRaiseReceipt.Name = "mnuRaiseReceipt";
            //
            // barSubItem7
            //
            this.barSubItem7.Caption = "Time Sheets";
            this.barSubItem7.Enabled = false;
            this.barSubItem7.Id = 57;
            this.barSubItem7.ImageIndex = 85;
            StatusBarLinks = new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem11),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem10)
            };
            this.barSubItem7.LinksPersistInfo.AddRange(StatusBarLinks);
            this.barSubItem7.Name = "barSubItem7";
            //
            // barButtonItem11
            //
            this.barButtonItem11.Caption = "All Time Sheets";
            this.barButtonItem11.Id = 69;
            this.barButtonItem11.Name = "barButtonItem11";
            //
            // barButtonItem10
            //
            this.barButtonItem10.Caption = "Individual Time Sheet";
            this.barButtonItem10.Id = 68;
            this.barButtonItem10.Name = "barButtonItem10";
            //
            // mnuPhoneCallListing
            //
            this.mnuPhoneCallListing.Caption = "Phone Call Register";
            this.mnuPhoneCallListing.Id = 67;
            this.mnuPhoneCallListing.Name = "mnuPhoneCallListing";
            //
            // mnuOutstandingJobs
            //
            this.mnuOutstandingJobs.Caption = "Outstanding Work Orders";
            this.mnuOutstandingJobs.Id = 74;
            this.mnuOutstandingJobs.Name = "mnuOutstandingJobs";
            this.mnuOutstandingJobs.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuOutstandingJobs_ItemClick);
            //
            // mnuTaskStatusCodes
            //
            this.mnuTaskStatusCodes.Caption = "Task Status Codes";
            this.mnuTaskStatusCodes.Id = 78;
            this.mnuTaskStatusCodes.ImageIndex = 57;
            this.mnuTaskStatusCodes.Name = "mnuTaskStatusCodes";
            this.mnuTaskStatusCodes.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.mnuTaskStatusCodes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuTaskStatusCodes_ItemClick);
            //
            // mnuRptSafety
            //
            this.mnuRptSafety.Caption = "Safety Reports";
            this.mnuRptSafety.Id = 79;
            this.mnuRptSafety.Name = "mnuRptSafety";
            //
            // mnuJobsByLocation
            //
            this.mnuJobsByLocation.Caption = "by Location";
            this.mnuJobsByLocation.Enabled = false;
            this.mnuJobsByLocation.Id = 94;
            this.mnuJobsByLocation.Name = "mnuJobsByLocation";
            this.mnuJobsByLocation.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuJobsByLocation_ItemClick);
            //
            // mnuWOxEmployee
            //
            this.mnuWOxEmployee.Caption = "by Employee";
            this.mnuWOxEmployee.Enabled = false;
            this.mnuWOxEmployee.Id = 95;
            this.mnuWOxEmployee.Name = "mnuWOxEmployee";
            this.mnuWOxEmployee.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuWOxEmployee_ItemClick);
            //
            // mnuWORegister
            //
            this.mnuWORegister.Caption = "Work Order Register";
            this.mnuWORegister.Id = 101;
            this.mnuWORegister.Name = "mnuWORegister";
            this.mnuWORegister.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuWORegister_ItemClick);
            //
            // mnuWOxStatus
            //
            this.mnuWOxStatus.Caption = "by Status";
            this.mnuWOxStatus.Enabled = false;
            this.mnuWOxStatus.Id = 103;
            this.mnuWOxStatus.Name = "mnuWOxStatus";
            //
            // mnuWOxDept
            //
            this.mnuWOxDept.Caption = "by Department";
            this.mnuWOxDept.Enabled = false;
            this.mnuWOxDept.Id = 104;
            this.mnuWOxDept.Name = "mnuWOxDept";
            //
            // mnuWOxCustomer
            //
            this.mnuWOxCustomer.Caption = "by Customer";
            this.mnuWOxCustomer.Enabled = false;
            this.mnuWOxCustomer.Id = 105;
            this.mnuWOxCustomer.Name = "mnuWOxCustomer";
            //
            // mnuPurchaseOrders
            //
            this.mnuPurchaseOrders.Caption = "Purchase Orders";
            this.mnuPurchaseOrders.Id = 115;
            this.mnuPurchaseOrders.Name = "mnuPurchaseOrders";
            //
            // barButtonItem1
            //
            this.barButtonItem1.Caption = "Projects";
            this.barButtonItem1.Id = 127;
            this.barButtonItem1.Name = "barButtonItem1";
            //
            // mnuMaterials
            //
            this.mnuMaterials.Id = 228;
            this.mnuMaterials.Name = "mnuMaterials";
            //
            // barSubItem17
            //
            this.barSubItem17.Caption = "PreStart Issues";
            this.barSubItem17.Id = 164;
            this.barSubItem17.Name = "barSubItem17";
            //
            // mnuPreStartIssue
            //
            this.mnuPreStartIssue.Caption = "PreStart Issues";
            this.mnuPreStartIssue.Id = 166;
            this.mnuPreStartIssue.Name = "mnuPreStartIssue";
            this.mnuPreStartIssue.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuPreStartIssue_ItemClick);
            //
            // barSubItem19
            //
            this.barSubItem19.Caption = "Inspection Reports";
            this.barSubItem19.Id = 177;
            this.barSubItem19.Name = "barSubItem19";
            //
            // btnPreStartVehicleSummary
            //
            this.btnPreStartVehicleSummary.Caption = "PreStart Summary - Vehicles";
            this.btnPreStartVehicleSummary.Id = 180;
            this.btnPreStartVehicleSummary.Name = "btnPreStartVehicleSummary";
            this.btnPreStartVehicleSummary.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPreStartEquipSummary_ItemClick);
            //
            // barButtonItem4
            //
            this.barButtonItem4.Caption = "Timesheet Summary";
            this.barButtonItem4.Id = 181;
            this.barButtonItem4.Name = "barButtonItem4";
            //
            // mnuEmployeeReports
            //
            this.mnuEmployeeReports.Caption = "People Reports";
            this.mnuEmployeeReports.Id = 202;
            StatusBarLinks = new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployeeLicenses)
            };
            this.mnuEmployeeReports.LinksPersistInfo.AddRange(StatusBarLinks);
            this.mnuEmployeeReports.Name = "mnuEmployeeReports";
            //
            // mnuEmployeeLicenses
            //
            this.mnuEmployeeLicenses.Caption = "Licenses";
            this.mnuEmployeeLicenses.Id = 205;
            this.mnuEmployeeLicenses.Name = "mnuEmployeeLicenses";
            //
            // mnuEmployeeRegister
            //
            this.mnuEmployeeRegister.Caption = "Employee Register";
            this.mnuEmployeeRegister.Id = 203;
            this.mnuEmployeeRegister.Name = "mnuEmployeeRegister";
            //
            // mnuEmployeeCertifications
            //
            this.mnuEmployeeCertifications.Caption = "Employee Certifications";
            this.mnuEmployeeCertifications.Id = 204;
            this.mnuEmployeeCertifications.Name = "mnuEmployeeCertifications";
            //
            // mnuCustomerRegister
            //
            this.mnuCustomerRegister.Caption = "Customer Register";
            this.mnuCustomerRegister.Id = 262;
            this.mnuCustomerRegister.Name = "mnuCustomerRegister";
            this.mnuCustomerRegister.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCustomerRegister_ItemClick);
            //
            // mnuVehicleRegister
            //
            this.mnuVehicleRegister.Caption = "Vehicle Register";
            this.mnuVehicleRegister.Id = 264;
            this.mnuVehicleRegister.Name = "mnuVehicleRegister";
            // 
            // mnuBrowseTasks
            // 
            this.mnuBrowseTasks.Id = 335;
            this.mnuBrowseTasks.Name = "mnuBrowseTasks";
            //
            // mnuAddTask
            //
            this.mnuAddTask.Id = 336;
            this.mnuAddTask.Name = "mnuAddTask";
            //
            // repositoryItemComboBox1
            //
            this.repositoryItemComboBox1.AutoHeight = false;
            ComboEditor = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
            };
            this.repositoryItemComboBox1.Buttons.AddRange(ComboEditor);
            ComboItems = new object[] {
            "Caramel",
            "Money Twins",
            "Lilian",
            "The Asphalt World",
            "iMaginary",
            "Black",
            "Blue"
            };
            this.repositoryItemComboBox1.Items.AddRange(ComboItems);
            this.repositoryItemComboBox1.Name = "repositoryItemComboBox1";
            //
            // repositoryItemComboBox2
            //
            this.repositoryItemComboBox2.AutoHeight = false;
            ComboEditor = new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)
            };
            this.repositoryItemComboBox2.Buttons.AddRange(ComboEditor);
            this.repositoryItemComboBox2.Name = "repositoryItemComboBox2";
            //
            // repositoryItemPictureEdit1
            //
            this.repositoryItemPictureEdit1.Name = "repositoryItemPictureEdit1";
            //
            // navMain
            //
            this.navMain.ActiveGroup = this.navGrpProjects;
            this.navMain.Appearance.Background.BackColor = System.Drawing.Color.Transparent;
            this.navMain.Appearance.Background.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navMain.Appearance.Background.Options.UseBackColor = true;
            this.navMain.ContentButtonHint = null;
            this.navMain.Dock = System.Windows.Forms.DockStyle.Left;
            this.navMain.Groups.AddRange(new DevExpress.XtraNavBar.NavBarGroup[] {
            this.navGrpProjects,
            this.navGrpCustomers,
            this.navGrpEquipment,
            this.navGrpJobs,
            this.navGrpStockControl,
            this.navGrpScheduling,
            this.navGrpPhones,            
            this.navGrpDocs,
            this.navGrpEmployees,
            this.navGrpRosters});
            this.navMain.Items.AddRange(new DevExpress.XtraNavBar.NavBarItem[] {
            this.navItemBrowseCustomers,
            this.navItemAddCustomer,
            this.navItemBrowseEquip,
            this.navItemAddEquip,
            this.navItemBrowseWorkOrders,
            this.navItemAddWorkOrder,
            this.navItemScheduler,
            this.navItemBrowsePhones,
            this.navItemAddPhone,
            this.navItemBrowseInvoices,
            this.navItemBrowseReceipts,
            this.navItemBrowseDocs,
            this.navItemAddDoc,
            this.navItemAddInvoice,
            this.navItemAddReceipt,
            this.navBItemAddQuote,
            this.navItemBrowseQuotes,
            this.navItemBrowseContacts,
            this.navItemBrowseProjects,
            this.navItemNewProject,
            this.navItemBrowseStock,
            this.navItemNewStock,
            this.navItemBrowsePOs,
            this.navItemNewPO,
            this.navBarItem1,
            this.navBarItem2,
            this.navBarSuppliers,
            this.navProjectSchedule,
            this.navBrowseEmployees,
            this.navNewEmployee,
            this.navRoster,
            this.navAccommodation,
            this.navAllBookings,
            this.navAssetSchedule,
            this.navSMS});            
            this.navMain.LinkSelectionMode = DevExpress.XtraNavBar.LinkSelectionModeType.OneInGroup;
            this.navMain.Location = new System.Drawing.Point(0, 82);
            this.navMain.LookAndFeel.SkinName = "London Liquid Sky";
            this.navMain.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.navMain.LookAndFeel.UseDefaultLookAndFeel = false;
            this.navMain.Name = "navMain";
            this.navMain.OptionsNavPane.ExpandedWidth = 166;
            this.navMain.ShowHintInterval= 500;
            this.navMain.Size = new System.Drawing.Size(166, 582);
            this.navMain.TabIndex = 5;
            this.navMain.Visible = false;
            // 
            // navGrpProjects
            // 
            this.navGrpProjects.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpProjects.Appearance.BackColor2 = System.Drawing.Color.FromArgb(192, 0, 0);
            this.navGrpProjects.Appearance.Options.UseBackColor = true;
            this.navGrpProjects.Caption = "Projects";
            this.navGrpProjects.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseProjects),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemNewProject)});            
            this.navGrpProjects.LargeImage = global::NorlaVio.Properties.Resources.Worker0a;
            this.navGrpProjects.Name = "navGrpProjects";
            //
            // navItemBrowseProjects
            //
            this.navItemBrowseProjects.Caption = "Browse";
            this.navItemBrowseProjects.LargeImage = global::NorlaVio.Properties.Resources._33_cabinet;
            this.navItemBrowseProjects.Name = "navItemBrowseProjects";
            this.navItemBrowseProjects.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowseProjects_LinkClicked);
            //
            // navItemNewProject
            //
            this.navItemNewProject.Caption = "New";
            this.navItemNewProject.LargeImage = global::NorlaVio.Properties.Resources._104_index_cards;
            this.navItemNewProject.Name = "navItemNewProject";
            this.navItemNewProject.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewProject_LinkClicked);
            //
            // navGrpCustomers
            //
            this.navGrpCustomers.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpCustomers.Appearance.BackColor2 = System.Drawing.Color.SkyBlue;
            this.navGrpCustomers.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpCustomers.Appearance.Options.UseBackColor = true;
            this.navGrpCustomers.Appearance.Options.UseForeColor = true;
            this.navGrpCustomers.AppearanceBackground.BackColor = System.Drawing.Color.SkyBlue;
            this.navGrpCustomers.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpCustomers.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpCustomers.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpCustomers.Caption = "Customers";
            this.navGrpCustomers.GroupCaptionUseImage = DevExpress.XtraNavBar.NavBarImage.Small;
            this.navGrpCustomers.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseCustomers),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseContacts),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemAddCustomer)});
            this.navGrpCustomers.LargeImage = global::NorlaVio.Properties.Resources.People;
            this.navGrpCustomers.Name = "navGrpCustomers";
            //
            // navItemBrowseCustomers
            //
            this.navItemBrowseCustomers.Appearance.BackColor = System.Drawing.Color.SkyBlue;
            this.navItemBrowseCustomers.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseCustomers.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseCustomers.Appearance.Options.UseBackColor = true;
            this.navItemBrowseCustomers.Appearance.Options.UseFont = true;
            this.navItemBrowseCustomers.Appearance.Options.UseForeColor = true;
            this.navItemBrowseCustomers.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseCustomers.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseCustomers.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseCustomers.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseCustomers.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseCustomers.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseCustomers.AppearancePressed.Options.UseTextOptions = true;
            this.navItemBrowseCustomers.AppearancePressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            this.navItemBrowseCustomers.AppearancePressed.TextOptions.Trimming = DevExpress.Utils.Trimming.None;
            this.navItemBrowseCustomers.Caption = "Browse Customers";
            this.navItemBrowseCustomers.Hint = "Browse customer records";
            this.navItemBrowseCustomers.LargeImage = global::NorlaVio.Properties.Resources.Customers;
            this.navItemBrowseCustomers.Name = "navItemBrowseCustomers";
            this.navItemBrowseCustomers.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemFindCust_LinkClicked);
            //
            // navItemBrowseContacts
            //
            this.navItemBrowseContacts.Caption = "Browse Contacts";
            this.navItemBrowseContacts.Hint = "Browse customer Contact records";
            this.navItemBrowseContacts.LargeImage = global::NorlaVio.Properties.Resources.Client_32;
            this.navItemBrowseContacts.Name = "navItemBrowseContacts";
            this.navItemBrowseContacts.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemBrowseContacts_LinkClicked);
            //
            // navItemAddCustomer
            //
            this.navItemAddCustomer.Appearance.BackColor = System.Drawing.Color.SkyBlue;
            this.navItemAddCustomer.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddCustomer.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddCustomer.Appearance.Options.UseBackColor = true;
            this.navItemAddCustomer.Appearance.Options.UseFont = true;
            this.navItemAddCustomer.Appearance.Options.UseForeColor = true;
            this.navItemAddCustomer.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddCustomer.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddCustomer.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddCustomer.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddCustomer.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddCustomer.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddCustomer.AppearancePressed.Options.UseFont = true;
            this.navItemAddCustomer.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddCustomer.Caption = "New";
            this.navItemAddCustomer.Hint = "Create a new Customer record";
            this.navItemAddCustomer.LargeImage = global::NorlaVio.Properties.Resources.User;
            this.navItemAddCustomer.Name = "navItemAddCustomer";
            this.navItemAddCustomer.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewCust_LinkClicked);
            //
            // navGrpEquipment
            //
            this.navGrpEquipment.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpEquipment.Appearance.BackColor2 = System.Drawing.Color.MediumSeaGreen;
            this.navGrpEquipment.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpEquipment.Appearance.Options.UseBackColor = true;
            this.navGrpEquipment.Appearance.Options.UseForeColor = true;
            this.navGrpEquipment.AppearanceBackground.BackColor = System.Drawing.Color.MediumSeaGreen;
            this.navGrpEquipment.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpEquipment.AppearanceBackground.ForeColor = System.Drawing.Color.Black;
            this.navGrpEquipment.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpEquipment.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpEquipment.AppearanceBackground.Options.UseForeColor = true;
            this.navGrpEquipment.Caption = "Assets";
            this.navGrpEquipment.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseEquip),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemAddEquip)});
            this.navGrpEquipment.LargeImage = global::NorlaVio.Properties.Resources.BrowseEquip1;
            this.navGrpEquipment.Name = "navGrpEquipment";
            //
            // navItemBrowseEquip
            //
            this.navItemBrowseEquip.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseEquip.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseEquip.Appearance.Options.UseFont = true;
            this.navItemBrowseEquip.Appearance.Options.UseForeColor = true;
            this.navItemBrowseEquip.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseEquip.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseEquip.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseEquip.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseEquip.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseEquip.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseEquip.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseEquip.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowseEquip.Caption = "Browse";
            this.navItemBrowseEquip.Hint = "Browse equipment records";
            this.navItemBrowseEquip.LargeImage = global::NorlaVio.Properties.Resources.BrowseEquip1;
            this.navItemBrowseEquip.LargeImageIndex = 54;
            this.navItemBrowseEquip.Name = "navItemBrowseEquip";
            this.navItemBrowseEquip.SmallImageIndex = 55;
            this.navItemBrowseEquip.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemFindEquip_LinkClicked);
            //
            // navItemAddEquip
            //
            this.navItemAddEquip.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddEquip.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddEquip.Appearance.Options.UseFont = true;
            this.navItemAddEquip.Appearance.Options.UseForeColor = true;
            this.navItemAddEquip.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddEquip.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddEquip.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddEquip.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddEquip.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddEquip.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddEquip.AppearancePressed.Options.UseFont = true;
            this.navItemAddEquip.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddEquip.Caption = "New";
            this.navItemAddEquip.Hint = "Create a new equipment record";
            this.navItemAddEquip.LargeImage = global::NorlaVio.Properties.Resources.BrowseEquip2;
            this.navItemAddEquip.LargeImageIndex = 0;
            this.navItemAddEquip.Name = "navItemAddEquip";
            this.navItemAddEquip.SmallImageIndex = 0;
            this.navItemAddEquip.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewEquip_LinkClicked);
            //
            // navGrpJobs
            //
            this.navGrpJobs.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpJobs.Appearance.BackColor2 = System.Drawing.Color.FromArgb(255, 128, 0);
            this.navGrpJobs.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navGrpJobs.Appearance.Options.UseBackColor = true;
            this.navGrpJobs.Appearance.Options.UseForeColor = true;
            this.navGrpJobs.AppearanceBackground.BackColor = System.Drawing.Color.FromArgb(255, 128, 0);
            this.navGrpJobs.AppearanceBackground.BackColor2 = System.Drawing.Color.White;
            this.navGrpJobs.AppearanceBackground.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpJobs.AppearanceBackground.Options.UseBackColor = true;
            this.navGrpJobs.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(255, 128, 0);
            this.navGrpJobs.AppearancePressed.BackColor2 = System.Drawing.Color.White;
            this.navGrpJobs.AppearancePressed.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navGrpJobs.AppearancePressed.Options.UseBackColor = true;
            this.navGrpJobs.Caption = "Jobs";
            this.navGrpJobs.ItemLinks.AddRange(new DevExpress.XtraNavBar.NavBarItemLink[] {
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemBrowseWorkOrders),
            new DevExpress.XtraNavBar.NavBarItemLink(this.navItemAddWorkOrder)});
            this.navGrpJobs.LargeImage = global::NorlaVio.Properties.Resources.Tools;
            this.navGrpJobs.Name = "navGrpJobs";
            //
            // navItemBrowseWorkOrders
            //
            this.navItemBrowseWorkOrders.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 0);
            this.navItemBrowseWorkOrders.Appearance.BackColor2 = System.Drawing.Color.White;
            this.navItemBrowseWorkOrders.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseWorkOrders.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemBrowseWorkOrders.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navItemBrowseWorkOrders.Appearance.Options.UseBackColor = true;
            this.navItemBrowseWorkOrders.Appearance.Options.UseFont = true;
            this.navItemBrowseWorkOrders.Appearance.Options.UseForeColor = true;
            this.navItemBrowseWorkOrders.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseWorkOrders.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseWorkOrders.AppearanceHotTracked.Options.UseFont = true;
            this.navItemBrowseWorkOrders.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemBrowseWorkOrders.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemBrowseWorkOrders.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemBrowseWorkOrders.AppearancePressed.Options.UseFont = true;
            this.navItemBrowseWorkOrders.AppearancePressed.Options.UseForeColor = true;
            this.navItemBrowseWorkOrders.Caption = "Browse";
            this.navItemBrowseWorkOrders.Hint = "Browse Jobs";
            this.navItemBrowseWorkOrders.LargeImage = global::NorlaVio.Properties.Resources.Tools;
            this.navItemBrowseWorkOrders.Name = "navItemBrowseWorkOrders";
            this.navItemBrowseWorkOrders.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemFindJob_LinkClicked);
            //
            // navItemAddWorkOrder
            //
            this.navItemAddWorkOrder.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 128, 0);
            this.navItemAddWorkOrder.Appearance.BackColor2 = System.Drawing.Color.White;
            this.navItemAddWorkOrder.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddWorkOrder.Appearance.ForeColor = System.Drawing.Color.Black;
            this.navItemAddWorkOrder.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.navItemAddWorkOrder.Appearance.Options.UseBackColor = true;
            this.navItemAddWorkOrder.Appearance.Options.UseFont = true;
            this.navItemAddWorkOrder.Appearance.Options.UseForeColor = true;
            this.navItemAddWorkOrder.AppearanceHotTracked.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddWorkOrder.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddWorkOrder.AppearanceHotTracked.Options.UseFont = true;
            this.navItemAddWorkOrder.AppearanceHotTracked.Options.UseForeColor = true;
            this.navItemAddWorkOrder.AppearancePressed.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.navItemAddWorkOrder.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.navItemAddWorkOrder.AppearancePressed.Options.UseFont = true;
            this.navItemAddWorkOrder.AppearancePressed.Options.UseForeColor = true;
            this.navItemAddWorkOrder.Caption = "New";
            this.navItemAddWorkOrder.Hint = "Create a new Job record";
            this.navItemAddWorkOrder.LargeImage = global::NorlaVio.Properties.Resources.work;
            this.navItemAddWorkOrder.Name = "navItemAddWorkOrder";
            this.navItemAddWorkOrder.LinkClicked += new DevExpress.XtraNavBar.NavBarLinkEventHandler(this.navItemNewJob_LinkClicked);
            //
            // navGrpStockControl
            //
            this.navGrpStockControl.Appearance.BackColor = System.Drawing.Color.White;
            this.navGrpStockControl.Appearance.BackColor2 = System.Drawing.Color.FromArgb(64, 64, 64);
            this.navGrpStockControl.Appearance.Options.UseBackColor = true;
            this.navGrpStockControl.Caption = "Stock Control";
        }
        #endregion
    }
}
