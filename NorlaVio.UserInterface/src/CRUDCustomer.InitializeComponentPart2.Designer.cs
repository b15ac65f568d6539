using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraTab;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraPrinting;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm
    {
            private void InitializeComponentPart2()
            {
                txtInitial.Properties.AppearanceFocused.Options.UseBackColor = true;
                txtInitial.Properties.ReadOnly = true;
                txtInitial.Size = new System.Drawing.Size(38, 20);
                txtInitial.TabIndex = 9;

                // txtTitle
                txtTitle.EditValue = " ";
                txtTitle.Location = new System.Drawing.Point(352, 190);
                txtTitle.MenuManager = this.barManager;
                txtTitle.Name = "txtTitle";
                txtTitle.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
                txtTitle.Properties.AppearanceFocused.Options.UseBackColor = true;
                txtTitle.Properties.ReadOnly = true;
                txtTitle.Size = new System.Drawing.Size(38, 20);
                txtTitle.TabIndex = 11;

                // chkAccount
                chkAccount.Location = new System.Drawing.Point(324, 94);
                chkAccount.MenuManager = this.barManager;
                chkAccount.Name = "chkAccount";
                chkAccount.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
                chkAccount.Properties.Appearance.Options.UseForeColor = true;
                chkAccount.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
                chkAccount.Properties.AppearanceFocused.Options.UseBackColor = true;
                chkAccount.Properties.Caption = "Account";
                chkAccount.Properties.ReadOnly = true;
                chkAccount.Size = new System.Drawing.Size(66, 19);
                chkAccount.TabIndex = 3;

                // chkCredit
                chkCredit.Location = new System.Drawing.Point(433, 94);
                chkCredit.MenuManager = this.barManager;
                chkCredit.Name = "chkCredit";
                chkCredit.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
                chkCredit.Properties.Appearance.Options.UseForeColor = true;
                chkCredit.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
                chkCredit.Properties.AppearanceFocused.Options.UseBackColor = true;
                chkCredit.Properties.Caption = "Allowed Credit";
                chkCredit.Properties.ReadOnly = true;
                chkCredit.Size = new System.Drawing.Size(93, 19);
                chkCredit.TabIndex = 4;

                // chkAccountOnHold
                chkAccountOnHold.Location = new System.Drawing.Point(564, 94);
                chkAccountOnHold.MenuManager = this.barManager;
                chkAccountOnHold.Name = "chkAccountOnHold";
                chkAccountOnHold.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
                chkAccountOnHold.Properties.Appearance.Options.UseForeColor = true;
                chkAccountOnHold.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
                chkAccountOnHold.Properties.AppearanceFocused.Options.UseBackColor = true;
                chkAccountOnHold.Properties.Caption = "Account On Hold";
                chkAccountOnHold.Properties.ReadOnly = true;
                chkAccountOnHold.Size = new System.Drawing.Size(103, 19);
                chkAccountOnHold.TabIndex = 5;

                // chkActive
                chkActive.Location = new System.Drawing.Point(217, 94);
                chkActive.MenuManager = this.barManager;
                chkActive.Name = "chkActive";
                chkActive.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
                chkActive.Properties.Appearance.Options.UseForeColor = true;
                chkActive.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
                chkActive.Properties.AppearanceFocused.Options.UseBackColor = true;
                chkActive.Properties.Caption = "Active";
                chkActive.Properties.ReadOnly = true;
                chkActive.Size = new System.Drawing.Size(60, 19);
                chkActive.TabIndex = 2;

                // 
                // xTabCustomers
                // 
                xTabCustomers.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
							| System.Windows.Forms.AnchorStyles.Left)
							| System.Windows.Forms.AnchorStyles.Right)));
                xTabCustomers.Location = new System.Drawing.Point(2, 377);
                xTabCustomers.Name = "xTabCustomers";
                xTabCustomers.SelectedTabPage = xtabEquipment;
                xTabCustomers.Size = new System.Drawing.Size(712, 332);
                xTabCustomers.TabIndex = 20;
                xTabCustomers.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabActivities,
            this.xtabEquipment,
            this.xtabContacts,
            this.xtabDocs,
            this.xtabInvoices,
            this.xtabJobs,
            this.xtabMisc,
            this.xtabNotes,
            this.xtabOpportunities,
            this.xtabOrders,
            this.xtabCommunications,
            this.xtabProjects});
                xTabCustomers.SelectedPageChanged += new DevExpress.XtraTab.TabPageChangedEventHandler(this.xTabCustomers_SelectedPageChanged);

                // xtabEquipment
                xtabEquipment.Controls.Add(xdgEquipment);
                xtabEquipment.Name = "xtabEquipment";
                xtabEquipment.Size = new System.Drawing.Size(710, 307);
                xtabEquipment.Text = "Assets";

                // xdgEquipment
                xdgEquipment.DataSource = bsEquipment;
                xdgEquipment.Dock = System.Windows.Forms.DockStyle.Fill;
                xdgEquipment.Location = new System.Drawing.Point(0, 0);
                xdgEquipment.MainView = gvwEquipment;
                xdgEquipment.MenuManager = this.barManager;
                xdgEquipment.Name = "xdgEquipment";
                xdgEquipment.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                lupEquipStatus});
                xdgEquipment.Size = new System.Drawing.Size(710, 307);
                xdgEquipment.TabIndex = 0;
                xdgEquipment.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwEquipment});
                // 
                // bsEquipment
                // 

                bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
                // 
                // gvwEquipment
                // 
                gvwEquipment.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.ColumnFilterButton.Options.UseBackColor = true;
                gvwEquipment.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
                gvwEquipment.Appearance.ColumnFilterButton.Options.UseForeColor = true;
                gvwEquipment.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(223, 240, 163);
                gvwEquipment.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(223, 240, 163);
                gvwEquipment.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
                gvwEquipment.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
                gvwEquipment.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
                gvwEquipment.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
                gvwEquipment.Appearance.Empty.Options.UseBackColor = true;
                gvwEquipment.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(248, 249, 173);
                gvwEquipment.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(248, 249, 173);
                gvwEquipment.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.EvenRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.EvenRow.Options.UseBorderColor = true;
                gvwEquipment.Appearance.EvenRow.Options.UseForeColor = true;
                gvwEquipment.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.FilterCloseButton.Options.UseBackColor = true;
                gvwEquipment.Appearance.FilterCloseButton.Options.UseBorderColor = true;
                gvwEquipment.Appearance.FilterCloseButton.Options.UseForeColor = true;
                gvwEquipment.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
                gvwEquipment.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.FilterPanel.Options.UseBackColor = true;
                gvwEquipment.Appearance.FilterPanel.Options.UseForeColor = true;
                gvwEquipment.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(139, 159, 69);
                gvwEquipment.Appearance.FixedLine.Options.UseBackColor = true;
                gvwEquipment.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
                gvwEquipment.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.FocusedCell.Options.UseBackColor = true;
                gvwEquipment.Appearance.FocusedCell.Options.UseForeColor = true;
                gvwEquipment.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(129, 152, 49);
                gvwEquipment.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(144, 167, 62);
                gvwEquipment.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
                gvwEquipment.Appearance.FocusedRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.FocusedRow.Options.UseBorderColor = true;
                gvwEquipment.Appearance.FocusedRow.Options.UseForeColor = true;
                gvwEquipment.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.FooterPanel.Options.UseBackColor = true;
                gvwEquipment.Appearance.FooterPanel.Options.UseBorderColor = true;
                gvwEquipment.Appearance.FooterPanel.Options.UseForeColor = true;
                gvwEquipment.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.GroupButton.Options.UseBackColor = true;
                gvwEquipment.Appearance.GroupButton.Options.UseBorderColor = true;
                gvwEquipment.Appearance.GroupButton.Options.UseForeColor = true;
                gvwEquipment.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.GroupFooter.Options.UseBackColor = true;
                gvwEquipment.Appearance.GroupFooter.Options.UseBorderColor = true;
                gvwEquipment.Appearance.GroupFooter.Options.UseForeColor = true;
                gvwEquipment.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
                gvwEquipment.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.GroupPanel.Options.UseBackColor = true;
                gvwEquipment.Appearance.GroupPanel.Options.UseForeColor = true;
                gvwEquipment.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.GroupRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.GroupRow.Options.UseBorderColor = true;
                gvwEquipment.Appearance.GroupRow.Options.UseForeColor = true;
                gvwEquipment.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(180, 214, 115);
                gvwEquipment.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(180, 214, 115);
                gvwEquipment.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.HeaderPanel.Options.UseBackColor = true;
                gvwEquipment.Appearance.HeaderPanel.Options.UseBorderColor = true;
                gvwEquipment.Appearance.HeaderPanel.Options.UseForeColor = true;
                gvwEquipment.Appearance.HeaderPanel.Options.UseTextOptions = true;
                gvwEquipment.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
                gvwEquipment.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
                gvwEquipment.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(155, 176, 84);
                gvwEquipment.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White;
                gvwEquipment.Appearance.HideSelectionRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.HideSelectionRow.Options.UseForeColor = true;
                gvwEquipment.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.HorzLine.Options.UseBackColor = true;
                gvwEquipment.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(223, 240, 163);
                gvwEquipment.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(223, 240, 163);
                gvwEquipment.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.OddRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.OddRow.Options.UseBorderColor = true;
                gvwEquipment.Appearance.OddRow.Options.UseForeColor = true;
                gvwEquipment.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(252, 255, 220);
                gvwEquipment.Appearance.Preview.BorderColor = System.Drawing.Color.FromArgb(252, 255, 220);
                gvwEquipment.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
                gvwEquipment.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(157, 177, 90);
                gvwEquipment.Appearance.Preview.Options.UseBackColor = true;
                gvwEquipment.Appearance.Preview.Options.UseBorderColor = true;
                gvwEquipment.Appearance.Preview.Options.UseFont = true;
                gvwEquipment.Appearance.Preview.Options.UseForeColor = true;
                gvwEquipment.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(248, 249, 173);
                gvwEquipment.Appearance.Row.ForeColor = System.Drawing.Color.Black;
                gvwEquipment.Appearance.Row.Options.UseBackColor = true;
                gvwEquipment.Appearance.Row.Options.UseForeColor = true;
                gvwEquipment.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(207, 229, 128);
                gvwEquipment.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
                gvwEquipment.Appearance.RowSeparator.Options.UseBackColor = true;
                gvwEquipment.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(144, 167, 62);
                gvwEquipment.Appearance.SelectedRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
                gvwEquipment.Appearance.TopNewRow.Options.UseBackColor = true;
                gvwEquipment.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(162, 194, 102);
                gvwEquipment.Appearance.VertLine.Options.UseBackColor = true;
                gvwEquipment.ColumnPanelRowHeight = 35;
                gvwEquipment.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID2,
                colParentID,
                colPlantID,
                colSerialNum1,
                colCustomerID1,
                colClientID1,
                colDescrip1,
                colBrand,
                colModel,
                colEquipStatus,
                colEquipType,
                colEquipCategory,
                colCapacity,
                colLocation1,
                colDepartment1,
                colYearManufactured,
                colAcquireDate,
                colDestroyDate,
                colGLCode,
                colCostCentre,
                colSubAccount,
                colIsVehicle,
                colSupplierCode,
                colWarrantyDuration,
                colWarrantyExpireDate,
                colWarrantyType,
                colLastJobNum,
                colLastContact,
                colNextContact,
                colMaintFrequency,
                colInspectionDate,
                colCertificationDate,
                colTestDate,
                colMachineState,
                colAddress,
                colMachineSuburb});
                gvwEquipment.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
                gvwEquipment.GridControl = xdgEquipment;
                gvwEquipment.GroupFormat = "[#image]{1} {2}";
                gvwEquipment.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
                new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "PlantID", null, "")});
                gvwEquipment.Name = "gvwEquipment";
                gvwEquipment.OptionsBehavior.AllowIncrementalSearch = true;
                gvwEquipment.OptionsBehavior.Editable = false;
                gvwEquipment.OptionsView.ColumnAutoWidth = false;
                gvwEquipment.OptionsView.EnableAppearanceEvenRow = true;
                gvwEquipment.OptionsView.EnableAppearanceOddRow = true;
                gvwEquipment.OptionsView.ShowFooter = true;
                gvwEquipment.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
                new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colDescrip1, DevExpress.Data.ColumnSortOrder.Ascending)});
                gvwEquipment.DoubleClick += new System.EventHandler(this.gvwEquipment_DoubleClick);
                // 
                // colID2
                // 
                colID2.FieldName = "ID";
                colID2.Name = "colID2";
                // 
                // colParentID
                // 
                colParentID.Caption = "Parent";
                colParentID.FieldName = "ParentID";
                colParentID.Name = "colParentID";
                colParentID.Visible = true;
                colParentID.VisibleIndex = 9;
                // 
                // colPlantID
                // 
                colPlantID.FieldName = "PlantID";
                colPlantID.Name = "colPlantID";
                colPlantID.Visible = true;
                colPlantID.VisibleIndex = 0;
                colPlantID.Width = 50;
                // 
                // colSerialNum1
                // 
                colSerialNum1.Caption = "Serial #";
                colSerialNum1.FieldName = "SerialNum";
                colSerialNum1.Name = "colSerialNum1";
                colSerialNum1.Visible = true;
                colSerialNum1.VisibleIndex = 1;
                // 
                // colCustomerID1
                // 
                colCustomerID1.FieldName = "CustomerID";
                colCustomerID1.Name = "colCustomerID1";
                // 
                // colClientID1
                // 
                colClientID1.FieldName = "ClientID";
                colClientID1.Name = "colClientID1";
                // 
                // colDescrip1
                // 
                colDescrip1.Caption = "Description";
                colDescrip1.FieldName = "Descrip";
                colDescrip1.Name = "colDescrip1";
                colDescrip1.Visible = true;
                colDescrip1.VisibleIndex = 2;
                colDescrip1.Width = 106;
                // 
                // colBrand
                // 
                colBrand.FieldName = "Brand";
                colBrand.Name = "colBrand";
                // 
                // colModel
                // 
                colModel.FieldName = "Model";
                colModel.Name = "colModel";
                // 
                // colEquipStatus
                // 
                colEquipStatus.Caption = "Status";
                colEquipStatus.ColumnEdit = this.lupEquipStatus;
                colEquipStatus.FieldName = "EquipStatus";
                colEquipStatus.Name = "colEquipStatus";
                colEquipStatus.Visible = true;
                colEquipStatus.VisibleIndex = 3;
                colEquipStatus.Width = 62;
                // 
                // lupEquipStatus
                // 
                this.lupEquipStatus.AutoHeight = false;
                this.lupEquipStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.lupEquipStatus.DataSource = bsEquipStatus;
                this.lupEquipStatus.DisplayMember = "StatusDescription";
                this.lupEquipStatus.DropDownRows = 20;
                this.lupEquipStatus.Name = "lupEquipStatus";
                this.lupEquipStatus.ValueMember = "ID";
                // 
                // bsEquipStatus
                // 
                this.bsEquipStatus.DataSource = typeof(NorlaVio.BusinessEntities.EquipStatu);
                // 
                // colEquipType
                // 
                colEquipType.Caption = "Type";
                colEquipType.FieldName = "EquipType";
                colEquipType.Name = "colEquipType";
                // 
                // colEquipCategory
                // 
                colEquipCategory.FieldName = "EquipCategory";
                colEquipCategory.Name = "colEquipCategory";
                // 
                // colCapacity
                // 
                colCapacity.FieldName = "Capacity";
                colCapacity.Name = "colCapacity";
                // 
                // colLocation1
                // 
                colLocation1.FieldName = "Location";
                colLocation1.Name = "colLocation1";
                // 
                // colDepartment1
                // 
                colDepartment1.FieldName = "Department";
                colDepartment1.Name = "colDepartment1";
                // 
                // colYearManufactured
                // 
                colYearManufactured.FieldName = "YearManufactured";
                colYearManufactured.Name = "colYearManufactured";
                // 
                // colAcquireDate
                // 
                colAcquireDate.FieldName = "AcquireDate";
                colAcquireDate.Name = "colAcquireDate";
                // 
                // colDestroyDate
                // 
                colDestroyDate.FieldName = "DestroyDate";
                colDestroyDate.Name = "colDestroyDate";
                // 
                // colGLCode
                // 
                colGLCode.FieldName = "GLCode";
                colGLCode.Name = "colGLCode";
                // 
                // colCostCentre
                // 
                colCostCentre.FieldName = "CostCentre";
                colCostCentre.Name = "colCostCentre";
                // 
                // colSubAccount
                // 
                colSubAccount.FieldName = "SubAccount";
                colSubAccount.Name = "colSubAccount";
                // 
                // colIsVehicle
                // 
                colIsVehicle.FieldName = "IsVehicle";
                colIsVehicle.Name = "colIsVehicle";
                // 
                // colSupplierCode
                // 
                colSupplierCode.FieldName = "SupplierCode";
                colSupplierCode.Name = "colSupplierCode";
                // 
                // colWarrantyDuration
                // 
                colWarrantyDuration.FieldName = "WarrantyDuration";
                colWarrantyDuration.Name = "colWarrantyDuration";
                // 
                // colWarrantyExpireDate
                // 
                colWarrantyExpireDate.Caption = "Warranty Expires";
                colWarrantyExpireDate.FieldName = "WarrantyExpireDate";
                colWarrantyExpireDate.Name = "colWarrantyExpireDate";
                colWarrantyExpireDate.Visible = true;
                colWarrantyExpireDate.VisibleIndex = 4;
                // 
                // colWarrantyType
                // 
                colWarrantyType.FieldName = "WarrantyType";
                colWarrantyType.Name = "colWarrantyType";
                // 
                // colLastJobNum
                // 
                colLastJobNum.FieldName = "LastJobNum";
                colLastJobNum.Name = "colLastJobNum";
                colLastJobNum.Visible = true;
                colLastJobNum.VisibleIndex = 5;
                // 
                // colLastContact
                // 
                colLastContact.FieldName = "LastContact";
                colLastContact.Name = "colLastContact";
                colLastContact.Visible = true;
                colLastContact.VisibleIndex = 7;
                // 
                // colNextContact
                // 
                colNextContact.FieldName = "NextContact";
                colNextContact.Name = "colNextContact";
                colNextContact.Visible = true;
                colNextContact.VisibleIndex = 6;
                // 
                // colMaintFrequency
                // 
                colMaintFrequency.FieldName = "MaintFrequency";
                colMaintFrequency.Name = "colMaintFrequency";
                colMaintFrequency.Visible = true;
                colMaintFrequency.VisibleIndex = 8;
                // 
                // colInspectionDate
                // 
                colInspectionDate.FieldName = "InspectionDate";
                colInspectionDate.Name = "colInspectionDate";
                // 
                // colCertificationDate
                // 
                colCertificationDate.FieldName = "CertificationDate";
                colCertificationDate.Name = "colCertificationDate";
                // 
                // colTestDate
                // 
                colTestDate.FieldName = "TestDate";
                colTestDate.Name = "colTestDate";
                // 
                // colMachineState
                // 
                colMachineState.Caption = "State";
                colMachineState.FieldName = "State";
                colMachineState.Name = "colMachineState";
                colMachineState.Visible = true;
                colMachineState.VisibleIndex = 11;
                colMachineState.Width = 55;
                // 
                // colAddress
                // 
                colAddress.Caption = "Machine Address";
                colAddress.FieldName = "Address";
                colAddress.Name = "colAddress";
                colAddress.Width = 92;
                // 
                // colMachineSuburb
                // 
                colMachineSuburb.Caption = "Suburb";
                colMachineSuburb.FieldName = "Suburb";
                colMachineSuburb.Name = "colMachineSuburb";
                colMachineSuburb.Visible = true;
                colMachineSuburb.VisibleIndex = 10;
                // 
                // xtabActivities
                // 
                xtabActivities.Controls.Add(xdgActivities);
                xtabActivities.Name = "xtabActivities";
                xtabActivities.Size = new System.Drawing.Size(710, 307);
                xtabActivities.Text = "Activities";
                // 
                // xdgActivities
                // 
                xdgActivities.DataSource = bsActivities;
                xdgActivities.Dock = System.Windows.Forms.DockStyle.Fill;
                xdgActivities.Location = new System.Drawing.Point(0, 0);
                xdgActivities.MainView = gvwActivities;
                xdgActivities.MenuManager = this.barManager;
                xdgActivities.Name = "xdgActivities";
                xdgActivities.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                lupJobs,
                lupActJob});
                xdgActivities.Size = new System.Drawing.Size(710, 307);
                xdgActivities.TabIndex = 1;
                xdgActivities.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwActivities});
                // 
                // bsActivities
                // 
                bsActivities.DataSource = typeof(NorlaVio.BusinessEntities.Activity);
                // 
                // gvwActivities
                // 
                gvwActivities.Appearance.HeaderPanel.Options.UseTextOptions = true;
                gvwActivities.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
                gvwActivities.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
                gvwActivities.ColumnPanelRowHeight = 35;
                gvwActivities.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID6,
                colActivityDate,
                colActivityUser,
                colActivityType,
                colCustomerID3,
                colJobID1,
                colEquipID1,
                colDetails});
                gvwActivities.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
                gvwActivities.GridControl = xdgActivities;
                gvwActivities.GroupFormat = "[#image]{1} {2}";
                gvwActivities.Name = "gvwActivities";
                gvwActivities.OptionsBehavior.AllowIncrementalSearch = true;
                gvwActivities.OptionsBehavior.Editable = false;
                gvwActivities.OptionsView.ColumnAutoWidth = false;
                gvwActivities.OptionsView.EnableAppearanceEvenRow = true;
                gvwActivities.OptionsView.EnableAppearanceOddRow = true;
                gvwActivities.OptionsView.ShowFooter = true;
                // 
                // colID6
                // 
                colID6.FieldName = "ID";
                colID6.Name = "colID6";
                // 
                // colActivityDate
                // 
                colActivityDate.FieldName = "ActivityDate";
                colActivityDate.Name = "colActivityDate";
                colActivityDate.Visible = true;
                colActivityDate.VisibleIndex = 0;
                // 
                // colActivityUser
                // 
                colActivityUser.Caption = "Employee";
                colActivityUser.FieldName = "ActivityUser";
                colActivityUser.Name = "colActivityUser";
                colActivityUser.Visible = true;
                colActivityUser.VisibleIndex = 1;
                // 
                // colActivityType
                // 
                colActivityType.FieldName = "ActivityType";
                colActivityType.Name = "colActivityType";
                colActivityType.Visible = true;
                colActivityType.VisibleIndex = 2;
                // 
                // colCustomerID3
                // 
                colCustomerID3.FieldName = "CustomerID";
                colCustomerID3.Name = "colCustomerID3";
                // 
                // colJobID1
                // 
                colJobID1.Caption = "Job";
                colJobID1.ColumnEdit = this.lupActJob;
                colJobID1.FieldName = "JobID";
                colJobID1.Name = "colJobID1";
                colJobID1.Visible = true;
                colJobID1.VisibleIndex = 3;
                // 
                // lupActJob
                // 
                this.lupActJob.AutoHeight = false;
                this.lupActJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.lupActJob.DataSource = this.bsJobs;
                this.lupActJob.DisplayMember = "JobNum";
                this.lupActJob.DropDownRows = 20;
                this.lupActJob.Name = "lupActJob";
                this.lupActJob.ValueMember = "ID";
                // 
                // bsJobs
                // 
                this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
                // 
                // colEquipID1
                // 
                colEquipID1.Caption = "Equipment";
                colEquipID1.FieldName = "EquipID";
                colEquipID1.Name = "colEquipID1";
                // 
                // colDetails
                // 
                colDetails.FieldName = "Details";
                colDetails.Name = "colDetails";
                colDetails.Visible = true;
                colDetails.VisibleIndex = 4;
                colDetails.Width = 285;
                // 
                // lupJobs
                // 
                this.lupJobs.AutoHeight = false;
                this.lupJobs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.lupJobs.DataSource = bsJobStatus;
                this.lupJobs.DisplayMember = "JobStatus";
                this.lupJobs.DropDownRows = 20;
                this.lupJobs.Name = "lupJobs";
                this.lupJobs.ValueMember = "ID";
                // 
                // bsJobStatus
                // 
                this.bsJobStatus.DataSource = typeof(NorlaVio.BusinessEntities.JobStatuses);
                // 
                // xtabContacts
                // 
                xtabContacts.Controls.Add(xdgContacts);
                xtabContacts.Name = "xtabContacts";
                xtabContacts.Size = new System.Drawing.Size(710, 307);
                xtabContacts.Text = "Contacts";
                // 
                // xdgContacts
                // 
                xdgContacts.DataSource = bsContacts;
                xdgContacts.Dock = System.Windows.Forms.DockStyle.Fill;
                xdgContacts.Location = new System.Drawing.Point(0, 0);
                xdgContacts.MainView = gvwContacts;
                xdgContacts.MenuManager = this.barManager;
                xdgContacts.Name = "xdgContacts";
                xdgContacts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                CustomerLUP});
                xdgContacts.Size = new System.Drawing.Size(710, 307);
                xdgContacts.TabIndex = 0;
                xdgContacts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwContacts});
                // 
                // bsContacts
                // 
                bsContacts.DataSource = typeof(NorlaVio.BusinessEntities.Contact);
                // 
                // gvwContacts
                // 
                gvwContacts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(20, 226, 229);
                gvwContacts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
                gvwContacts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
                gvwContacts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
                gvwContacts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
                gvwContacts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(20, 226, 229);
                gvwContacts.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(75, 235, 239);
                gvwContacts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(20, 226, 229);
                gvwContacts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
                gvwContacts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
                gvwContacts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
                gvwContacts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
                gvwContacts.Appearance.Empty.BackColor = System.Drawing.Color.White;
                gvwContacts.Appearance.Empty.Options.UseBackColor = true;
                gvwContacts.Appearance.EvenRow.BackColor = System.Drawing.Color.GhostWhite;
                gvwContacts.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
                gvwContacts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
                gvwContacts.Appearance.EvenRow.Options.UseBackColor = true;
                gvwContacts.Appearance.EvenRow.Options.UseForeColor = true;
                gvwContacts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(212, 208, 200);
                gvwContacts.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(165, 90, 220);
                gvwContacts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(212, 208, 200);
                gvwContacts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
                gvwContacts.Appearance.FilterCloseButton.Options.UseBackColor = true;
                gvwContacts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
                gvwContacts.Appearance.FilterCloseButton.Options.UseForeColor = true;
                gvwContacts.Appearance.FilterPanel.BackColor = System.Drawing.Color.Indigo;
                gvwContacts.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(212, 208, 200);
                gvwContacts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Cornsilk;
                gvwContacts.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
                gvwContacts.Appearance.FilterPanel.Options.UseBackColor = true;
                gvwContacts.Appearance.FilterPanel.Options.UseForeColor = true;
                gvwContacts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(106, 126, 152);
                gvwContacts.Appearance.FixedLine.Options.UseBackColor = true;
                gvwContacts.Appearance.FocusedCell.BackColor = System.Drawing.Color.MistyRose;
                gvwContacts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.FocusedCell.Options.UseBackColor = true;
                gvwContacts.Appearance.FocusedCell.Options.UseForeColor = true;
                gvwContacts.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue;
                gvwContacts.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Blue;
                gvwContacts.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
                gvwContacts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
                gvwContacts.Appearance.FocusedRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                gvwContacts.Appearance.FocusedRow.Options.UseBackColor = true;
                gvwContacts.Appearance.FocusedRow.Options.UseFont = true;
                gvwContacts.Appearance.FocusedRow.Options.UseForeColor = true;
                gvwContacts.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.FooterPanel.Options.UseBackColor = true;
                gvwContacts.Appearance.FooterPanel.Options.UseBorderColor = true;
                gvwContacts.Appearance.FooterPanel.Options.UseForeColor = true;
                gvwContacts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(186, 206, 232);
                gvwContacts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(186, 206, 232);
                gvwContacts.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.GroupButton.Options.UseBackColor = true;
                gvwContacts.Appearance.GroupButton.Options.UseBorderColor = true;
                gvwContacts.Appearance.GroupButton.Options.UseForeColor = true;
                gvwContacts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(10, 216, 219);
                gvwContacts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(10, 216, 219);
                gvwContacts.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.GroupFooter.Options.UseBackColor = true;
                gvwContacts.Appearance.GroupFooter.Options.UseBorderColor = true;
                gvwContacts.Appearance.GroupFooter.Options.UseForeColor = true;
                gvwContacts.Appearance.GroupPanel.BackColor = System.Drawing.Color.Indigo;
                gvwContacts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
                gvwContacts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Cornsilk;
                gvwContacts.Appearance.GroupPanel.Options.UseBackColor = true;
                gvwContacts.Appearance.GroupPanel.Options.UseForeColor = true;
                gvwContacts.Appearance.GroupRow.BackColor = System.Drawing.Color.LightSteelBlue;
                gvwContacts.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.GroupRow.Options.UseBackColor = true;
                gvwContacts.Appearance.GroupRow.Options.UseForeColor = true;
                gvwContacts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkTurquoise;
                gvwContacts.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
                gvwContacts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.HeaderPanel.Options.UseBackColor = true;
                gvwContacts.Appearance.HeaderPanel.Options.UseBorderColor = true;
                gvwContacts.Appearance.HeaderPanel.Options.UseFont = true;
                gvwContacts.Appearance.HeaderPanel.Options.UseForeColor = true;
                gvwContacts.Appearance.HeaderPanel.Options.UseTextOptions = true;
                gvwContacts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
                gvwContacts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
                gvwContacts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
                gvwContacts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(212, 208, 200);
                gvwContacts.Appearance.HideSelectionRow.Options.UseBackColor = true;
                gvwContacts.Appearance.HideSelectionRow.Options.UseForeColor = true;
                gvwContacts.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
                gvwContacts.Appearance.HorzLine.Options.UseBackColor = true;
                gvwContacts.Appearance.OddRow.BackColor = System.Drawing.Color.Lavender;
                gvwContacts.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
                gvwContacts.Appearance.OddRow.Font = new System.Drawing.Font("Microsoft Sans Serif", 7F);
                gvwContacts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
                gvwContacts.Appearance.OddRow.Options.UseBackColor = true;
                gvwContacts.Appearance.OddRow.Options.UseFont = true;
                gvwContacts.Appearance.OddRow.Options.UseForeColor = true;
                gvwContacts.Appearance.Preview.BackColor = System.Drawing.Color.White;
                gvwContacts.Appearance.Preview.ForeColor = System.Drawing.Color.SteelBlue;
                gvwContacts.Appearance.Preview.Options.UseBackColor = true;
                gvwContacts.Appearance.Preview.Options.UseForeColor = true;
                gvwContacts.Appearance.Row.BackColor = System.Drawing.Color.White;
                gvwContacts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
                gvwContacts.Appearance.Row.Options.UseBackColor = true;
                gvwContacts.Appearance.Row.Options.UseForeColor = true;
                gvwContacts.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
                gvwContacts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
                gvwContacts.Appearance.RowSeparator.Options.UseBackColor = true;
                gvwContacts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(255, 10, 10);
                gvwContacts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
                gvwContacts.Appearance.SelectedRow.Options.UseBackColor = true;
                gvwContacts.Appearance.SelectedRow.Options.UseForeColor = true;
                gvwContacts.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
                gvwContacts.Appearance.VertLine.Options.UseBackColor = true;
                gvwContacts.ColumnPanelRowHeight = 35;
                gvwContacts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID9,
                colDepartment2,
                colSurname,
                colFirstNames,
                colAddr1,
                colSuburb,
                colState,
                colPostCode,
                colWorkPhone,
                colMobile,
                colEmail,
                colAKA});
                gvwContacts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
                gvwContacts.GridControl = xdgContacts;
                gvwContacts.GroupFormat = "[#image]{1} {2}";
                gvwContacts.Name = "gvwContacts";
                gvwContacts.OptionsBehavior.AllowIncrementalSearch = true;
                gvwContacts.OptionsBehavior.Editable = false;
                gvwContacts.OptionsView.ColumnAutoWidth = false;
                gvwContacts.OptionsView.EnableAppearanceEvenRow = true;
                gvwContacts.OptionsView.EnableAppearanceOddRow = true;
                gvwContacts.OptionsView.ShowFooter = true;
                gvwContacts.DoubleClick += new System.EventHandler(this.gvwContacts_DoubleClick);
                // 
                // colID9
                // 
                colID9.FieldName = "ID";
                colID9.Name = "colID9";
                // 
                // colDepartment2
                // 
                colDepartment2.FieldName = "Department";
                colDepartment2.Name = "colDepartment2";
                colDepartment2.Visible = true;
                colDepartment2.VisibleIndex = 10;
                colDepartment2.Width = 100;
                // 
                // colSurname
                // 
                colSurname.FieldName = "Surname";
                colSurname.Name = "colSurname";
                colSurname.Visible = true;
                colSurname.VisibleIndex = 2;
                colSurname.Width = 74;
                // 
                // colFirstNames
                // 
                colFirstNames.FieldName = "FirstNames";
                colFirstNames.Name = "colFirstNames";
                colFirstNames.Visible = true;
                colFirstNames.VisibleIndex = 1;
                colFirstNames.Width = 89;
                // 
                // colAddr1
                // 
                colAddr1.FieldName = "Address";
                colAddr1.Name = "colAddr1";
                colAddr1.Visible = true;
                colAddr1.VisibleIndex = 6;
                colAddr1.Width = 149;
                // 
                // colSuburb
                // 
                colSuburb.FieldName = "Suburb";
                colSuburb.Name = "colSuburb";
                colSuburb.Visible = true;
                colSuburb.VisibleIndex = 7;
                colSuburb.Width = 83;
                // 
                // colState
                // 
                colState.FieldName = "State";
                colState.Name = "colState";
                colState.Visible = true;
                colState.VisibleIndex = 8;
                colState.Width = 44;
                // 
                // colPostCode
                // 
                colPostCode.FieldName = "PostCode";
                colPostCode.Name = "colPostCode";
                colPostCode.Visible = true;
                colPostCode.VisibleIndex = 9;
                colPostCode.Width = 49;
                // 
                // colWorkPhone
                // 
                colWorkPhone.FieldName = "WorkPhone";
                colWorkPhone.Name = "colWorkPhone";
                colWorkPhone.Visible = true;
                colWorkPhone.VisibleIndex = 4;
                colWorkPhone.Width = 90;
                // 
                // colMobile
                // 
                colMobile.FieldName = "Mobile";
                colMobile.Name = "colMobile";
                colMobile.Visible = true;
                colMobile.VisibleIndex = 3;
                colMobile.Width = 84;
                // 
                // colEmail
                // 
                colEmail.FieldName = "Email";
                colEmail.Name = "colEmail";
                colEmail.Visible = true;
                colEmail.VisibleIndex = 5;
                colEmail.Width = 153;
                // 
                // colAKA
                // 
                colAKA.Caption = "AKA";
                colAKA.FieldName = "AKA";
                colAKA.Name = "colAKA";
                colAKA.Visible = true;
                colAKA.VisibleIndex = 0;
                colAKA.Width = 179;
                // 
                // CustomerLUP
                // 
                this.CustomerLUP.AutoHeight = false;
                this.CustomerLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.CustomerLUP.Name = "CustomerLUP";
                // 
                // xtabDocs
                // 
                xtabDocs.Controls.Add(xdgDocs);
                xtabDocs.Name = "xtabDocs";
                xtabDocs.Size = new System.Drawing.Size(710, 307);
                xtabDocs.Text = "Docs";
                // 
                // xdgDocs
                // 
                xdgDocs.DataSource = bsDocs;
                xdgDocs.Dock = System.Windows.Forms.DockStyle.Fill;
                xdgDocs.Location = new System.Drawing.Point(0, 0);
                xdgDocs.MainView = gvwDocs;
                xdgDocs.MenuManager = this.barManager;
                xdgDocs.Name = "xdgDocs";
                xdgDocs.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                lupEquip,
                lupJob, repositoryItemLookUpEdit1,
                this.lupCategories,
                this.lupTypes});
                xdgDocs.Size = new System.Drawing.Size(710, 307);
                xdgDocs.TabIndex = 0;
                xdgDocs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwDocs});
                // 
                // bsDocs
                // 
                bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
                // 
                // gvwDocs
                // 
                gvwDocs.Appearance.HeaderPanel.Options.UseTextOptions = true;
                gvwDocs.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
                gvwDocs.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
                gvwDocs.ColumnPanelRowHeight = 35;
                gvwDocs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID3,
                colDateIn,
                colFileType,
                colDocType,
                colDocCategory,
                colTitle,
                colDocPath,
                colRevision,
                colSupervisor1,
                colDocUsed,
                colCustomerID2,
                colEquipID,
                colJobID,
                colJobTypeID,
                colChangeDate,
                colChangedBy});
                gvwDocs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
                gvwDocs.GridControl = xdgDocs;
                gvwDocs.GroupFormat = "[#image]{1} {2}";
                gvwDocs.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
                new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
                gvwDocs.Name = "gvwDocs";
                gvwDocs.OptionsBehavior.AllowIncrementalSearch = true;
                gvwDocs.OptionsBehavior.Editable = false;
                gvwDocs.OptionsView.ColumnAutoWidth = false;
                gvwDocs.OptionsView.EnableAppearanceEvenRow = true;
                gvwDocs.OptionsView.EnableAppearanceOddRow = true;
                gvwDocs.OptionsView.ShowFooter = true;
                gvwDocs.DoubleClick += new System.EventHandler(this.gvwDocs_DoubleClick);
                // 
                // colID3
                // 
                colID3.FieldName = "ID";
                colID3.Name = "colID3";
                // 
                // colDateIn
                // 
                colDateIn.Caption = "Issue Date";
                colDateIn.FieldName = "DateIn";
                colDateIn.Name = "colDateIn";
                colDateIn.Visible = true;
                colDateIn.VisibleIndex = 0;
                // 
                // colFileType
                // 
                colFileType.Caption = "File Type";
                colFileType.FieldName = "FileType";
                colFileType.Name = "colFileType";
                colFileType.Visible = true;
                colFileType.VisibleIndex = 3;
                // 
                // colDocType
                // 
                colDocType.Caption = "Doc Type";
                colDocType.ColumnEdit = this.lupTypes;
                colDocType.FieldName = "DocType";
                colDocType.Name = "colDocType";
                // 
                // lupTypes
                // 
                this.lupTypes.AutoHeight = false;
                this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.lupTypes.Name = "lupTypes";
                this.lupTypes.ValueMember = "ID";
                // 
                // colDocCategory
                // 
                colDocCategory.Caption = "Doc Category";
                colDocCategory.ColumnEdit = this.lupCategories;
                colDocCategory.FieldName = "DocCategory";
                colDocCategory.Name = "colDocCategory";
                // 
                // lupCategories
                // 
                this.lupCategories.AutoHeight = false;
                this.lupCategories.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                this.lupCategories.DropDownRows = 20;
                this.lupCategories.Name = "lupCategories";
                this.lupCategories.ValueMember = "ID";
                // 
                // colTitle
                // 
                colTitle.Caption = "Title";
                colTitle.FieldName = "DocTitle";
                colTitle.Name = "colTitle";
                colTitle.Visible = true;
                colTitle.VisibleIndex = 2;
                colTitle.Width = 273;
                // 
                // colDocPath
                // 
                colDocPath.Caption = "Path";
                colDocPath.FieldName = "DocPath";
                colDocPath.Name = "colDocPath";
                colDocPath.Visible = true;
                colDocPath.VisibleIndex = 7;
                colDocPath.Width = 321;
                // 
                // colRevision
                // 
                colRevision.FieldName = "Revision";
                colRevision.Name = "colRevision";
                // 
                // colSupervisor1
                // 
                colSupervisor1.FieldName = "Supervisor";
                colSupervisor1.Name = "colSupervisor1";
                // 
                // colDocUsed
                // 
                colDocUsed.Caption = "Active";
                colDocUsed.FieldName = "DocUsed";
                colDocUsed.Name = "colDocUsed";
                colDocUsed.Visible = true;
                colDocUsed.VisibleIndex = 1;
                colDocUsed.Width = 39;
                // 
                // colCustomerID2
                // 
                colCustomerID2.FieldName = "CustomerID";
                colCustomerID2.Name = "colCustomerID2";
                // 
                // colEquipID
                // 
                colEquipID.Caption = "Asset";
                colEquipID.ColumnEdit = lupEquip;
            }
    }
}
