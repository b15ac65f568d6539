using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using DevExpress.Utils;
    using DevExpress.XtraEditors;
    using DevExpress.XtraGrid.Columns;
    using System.Collections.Generic;
    using System.Linq;
    using DevExpress.XtraEditors.Controls;

    partial class CRUDEquipment
    {
        private void InitializeComponentPart12()
        {
			this.gvwChildren.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwChildren.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(253)))), ((int)(((byte)(246)))));
			this.gvwChildren.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
			this.gvwChildren.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
			this.gvwChildren.Appearance.Preview.Options.UseBackColor = true;
			this.gvwChildren.Appearance.Preview.Options.UseFont = true;
			this.gvwChildren.Appearance.Preview.Options.UseForeColor = true;
			this.gvwChildren.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
			this.gvwChildren.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwChildren.Appearance.Row.Options.UseBackColor = true;
			this.gvwChildren.Appearance.Row.Options.UseForeColor = true;
			this.gvwChildren.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwChildren.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
			this.gvwChildren.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwChildren.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
			this.gvwChildren.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
			this.gvwChildren.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwChildren.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwChildren.Appearance.SelectedRow.Options.UseBorderColor = true;
			this.gvwChildren.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwChildren.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
			this.gvwChildren.Appearance.TopNewRow.Options.UseBackColor = true;
			this.gvwChildren.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
			this.gvwChildren.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwChildren.ColumnPanelRowHeight = 35;
			this.gvwChildren.Columns.AddRange(new GridColumn[] {
            this.colChildID,
            this.colPlantID,
            this.gridColumn3,
            this.gridColumn5,
            this.colBrand,
            this.colModel,
            this.colEquipStatus,
            this.colEquipType,
            this.colEquipCategory,
            this.gridColumn6,
            this.colDepartment,
            this.colYearManufactured,
            this.colWarrantyDuration,
            this.colWarrantyExpireDate,
            this.colLastJobNum,
            this.colLastContact,
            this.colNextContact,
            this.colMaintFrequency,
            this.colInspectionDate});
			this.gvwChildren.CustomizationFormBounds = new System.Drawing.Rectangle(1224, 358, 216, 283);
			this.gvwChildren.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwChildren.GridControl = this.xdgChildren;
			this.gvwChildren.GroupFormat = "[#image]{1} {2}";
			this.gvwChildren.Name = "gvwChildren";
			this.gvwChildren.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwChildren.OptionsBehavior.Editable = false;
			this.gvwChildren.OptionsView.ColumnAutoWidth = false;
			this.gvwChildren.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwChildren.OptionsView.EnableAppearanceOddRow = true;
			this.gvwChildren.OptionsView.ShowFooter = true;
			this.gvwChildren.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colPlantID, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.gridColumn5, DevExpress.Data.ColumnSortOrder.Descending)});
			this.gvwChildren.DoubleClick += new System.EventHandler(this.gvwChildren_DoubleClick);
			// 
			// colChildID
			// 
			this.colChildID.FieldName = "ID";
			this.colChildID.Name = "colChildID";
			this.colChildID.Width = 52;
			// 
			// colPlantID
			// 
			this.colPlantID.Caption = "Plant ID";
			this.colPlantID.FieldName = "PlantID";
			this.colPlantID.Name = "colPlantID";
			this.colPlantID.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "PlantID", "{0}")});
			this.colPlantID.Visible = true;
			this.colPlantID.VisibleIndex = 0;
			this.colPlantID.Width = 66;
			// 
			// gridColumn3
			// 
			this.gridColumn3.Caption = "Serial Num";
			this.gridColumn3.FieldName = "SerialNum";
			this.gridColumn3.Name = "gridColumn3";
			this.gridColumn3.Visible = true;
			this.gridColumn3.VisibleIndex = 6;
			this.gridColumn3.Width = 100;
			// 
			// gridColumn5
			// 
			this.gridColumn5.Caption = "Description";
			this.gridColumn5.FieldName = "Descrip";
			this.gridColumn5.Name = "gridColumn5";
			this.gridColumn5.Visible = true;
			this.gridColumn5.VisibleIndex = 2;
			this.gridColumn5.Width = 148;
			// 
			// colBrand
			// 
			this.colBrand.Caption = "Brand";
			this.colBrand.FieldName = "Brand";
			this.colBrand.Name = "colBrand";
			this.colBrand.Width = 69;
			// 
			// colModel
			// 
			this.colModel.Caption = "Model";
			this.colModel.FieldName = "Model";
			this.colModel.Name = "colModel";
			this.colModel.Visible = true;
			this.colModel.VisibleIndex = 3;
			this.colModel.Width = 79;
			// 
			// colEquipStatus
			// 
			this.colEquipStatus.Caption = "Status";
			this.colEquipStatus.ColumnEdit = this.lookStatus;
			this.colEquipStatus.FieldName = "EquipStatus";
			this.colEquipStatus.Name = "colEquipStatus";
			this.colEquipStatus.Visible = true;
			this.colEquipStatus.VisibleIndex = 1;
			this.colEquipStatus.Width = 77;
			// 
			// lookStatus
			// 
			this.lookStatus.AutoHeight = false;
			this.lookStatus.Buttons.AddRange(new[] {new EditorButton(ButtonPredefines.Combo)});
			this.lookStatus.DataSource = this.bsStatus;
			this.lookStatus.DisplayMember = "StatusDescription";
			this.lookStatus.Name = "lookStatus";
			this.lookStatus.NullText = "";
			this.lookStatus.ValueMember = "ID";
			// 
			// colEquipType
			// 
			this.colEquipType.Caption = "Type";
			this.colEquipType.ColumnEdit = this.lookType;
			this.colEquipType.FieldName = "EquipType";
			this.colEquipType.Name = "colEquipType";
			this.colEquipType.Visible = true;
			this.colEquipType.VisibleIndex = 4;
			this.colEquipType.Width = 60;
			// 
			// lookType
			// 
			this.lookType.AutoHeight = false;
			this.lookType.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lookType.DataSource = this.bsEquipmentTypes;
			this.lookType.DisplayMember = "Description";
			this.lookType.Name = "lookType";
			this.lookType.NullText = "";
			this.lookType.ValueMember = "ID";
			// 
			// colEquipCategory
			// 
			this.colEquipCategory.Caption = "Category";
			this.colEquipCategory.ColumnEdit = this.lupCategory;
			this.colEquipCategory.FieldName = "EquipCategory";
			this.colEquipCategory.Name = "colEquipCategory";
			this.colEquipCategory.Visible = true;
			this.colEquipCategory.VisibleIndex = 5;
			this.colEquipCategory.Width = 86;
			// 
			// lupCategory
			// 
			this.lupCategory.AutoHeight = false;
			this.lupCategory.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupCategory.DataSource = this.bsCategory;
			this.lupCategory.DisplayMember = "Description";
			this.lupCategory.Name = "lupCategory";
			this.lupCategory.NullText = "";
			this.lupCategory.ValueMember = "ID";
			// 
			// gridColumn6
			// 
			this.gridColumn6.Caption = "Location";
			this.gridColumn6.ColumnEdit = this.lookLocs;
			this.gridColumn6.FieldName = "Location";
			this.gridColumn6.Name = "gridColumn6";
			this.gridColumn6.Width = 100;
			// 
			// lookLocs
			// 
			this.lookLocs.AutoHeight = false;
			this.lookLocs.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lookLocs.DisplayMember = "Name";
			this.lookLocs.Name = "lookLocs";
			this.lookLocs.NullText = "";
			this.lookLocs.ValueMember = "ID";
			// 
			// colDepartment
			// 
			this.colDepartment.Caption = "Department";
			this.colDepartment.ColumnEdit = this.lookDepts;
			this.colDepartment.FieldName = "Department";
			this.colDepartment.Name = "colDepartment";
			this.colDepartment.Width = 68;
			// 
			// lookDepts
			// 
			this.lookDepts.AutoHeight = false;
			this.lookDepts.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lookDepts.DisplayMember = "Name";
			this.lookDepts.Name = "lookDepts";
			this.lookDepts.NullText = "";
			this.lookDepts.ValueMember = "ID";
			// 
			// colYearManufactured
			// 
			this.colYearManufactured.Caption = "YearManufactured";
			this.colYearManufactured.FieldName = "YearManufactured";
			this.colYearManufactured.Name = "colYearManufactured";
			this.colYearManufactured.Width = 100;
			// 
			// colWarrantyDuration
			// 
			this.colWarrantyDuration.Caption = "WarrantyDuration";
			this.colWarrantyDuration.FieldName = "WarrantyDuration";
			this.colWarrantyDuration.Name = "colWarrantyDuration";
			this.colWarrantyDuration.Width = 100;
			// 
			// colWarrantyExpireDate
			// 
			this.colWarrantyExpireDate.Caption = "WarrantyExpireDate";
			this.colWarrantyExpireDate.FieldName = "WarrantyExpireDate";
			this.colWarrantyExpireDate.Name = "colWarrantyExpireDate";
			this.colWarrantyExpireDate.Width = 100;
			// 
			// colLastJobNum
			// 
			this.colLastJobNum.Caption = "LastJobNum";
			this.colLastJobNum.FieldName = "LastJobNum";
			this.colLastJobNum.Name = "colLastJobNum";
			this.colLastJobNum.Width = 100;
			// 
			// colLastContact
			// 
			this.colLastContact.Caption = "LastContact";
			this.colLastContact.FieldName = "LastContact";
			this.colLastContact.Name = "colLastContact";
			this.colLastContact.Width = 100;
			// 
			// colNextContact
			// 
			this.colNextContact.Caption = "NextContact";
			this.colNextContact.FieldName = "NextContact";
			this.colNextContact.Name = "colNextContact";
			this.colNextContact.Width = 100;
			// 
			// colMaintFrequency
			// 
			this.colMaintFrequency.Caption = "Maint Frequency";
			this.colMaintFrequency.FieldName = "MaintFrequency";
			this.colMaintFrequency.Name = "colMaintFrequency";
			this.colMaintFrequency.Visible = true;
			this.colMaintFrequency.VisibleIndex = 7;
			this.colMaintFrequency.Width = 68;
			// 
			// colInspectionDate
			// 
			this.colInspectionDate.Caption = "Inspection Date";
			this.colInspectionDate.FieldName = "InspectionDate";
			this.colInspectionDate.Name = "colInspectionDate";
			this.colInspectionDate.Visible = true;
			this.colInspectionDate.VisibleIndex = 8;
			this.colInspectionDate.Width = 69;
			// 
			// lookOwners
			// 
			this.lookOwners.AutoHeight = false;
			this.lookOwners.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lookOwners.DisplayMember = "MainName";
			this.lookOwners.DropDownRows = 20;
			this.lookOwners.Name = "lookOwners";
			this.lookOwners.NullText = "";
			this.lookOwners.ValueMember = "ID";
			// 
			// xtabIncidents
			// 
			this.xtabIncidents.Controls.Add(this.xdgIncidents);
			this.xtabIncidents.Name = "xtabIncidents";
			this.xtabIncidents.Size = new System.Drawing.Size(976, 327);
			this.xtabIncidents.Text = "Incidents";
			// 
			// xdgIncidents
			// 
			this.xdgIncidents.DataSource = this.bsIncidents;
			this.xdgIncidents.Dock = DockStyle.Fill;
			this.xdgIncidents.Location = new System.Drawing.Point(0, 0);
			this.xdgIncidents.MainView = this.gvwIncidents;
			this.xdgIncidents.MenuManager = this.barManager;
			this.xdgIncidents.Name = "xdgIncidents";
			this.xdgIncidents.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupAssetStatus,
            this.lupAssetType,
            this.lupIncidentType,
            this.lupIncidentStatus,
            this.lupCustomers,
            this.lupAssetCategory,
            this.lupIncidentPeople,
            this.lupIncidentCategory,
            this.lupDepartment,
            this.lupCrew,
            this.lupDamageType,
            this.lupDamageResponse});
			this.xdgIncidents.Size = new System.Drawing.Size(976, 327);
			this.xdgIncidents.TabIndex = 12;
			this.xdgIncidents.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwIncidents});
			// 
			// bsIncidents
			// 
			this.bsIncidents.DataSource = typeof(Incident);
			// 
			// gvwIncidents
			// 
			this.gvwIncidents.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.Empty.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.FilterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FilterPanel.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
			this.gvwIncidents.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.FocusedCell.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FocusedCell.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
			this.gvwIncidents.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
			this.gvwIncidents.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FocusedRow.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
			this.gvwIncidents.Appearance.GroupButton.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
			this.gvwIncidents.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
			this.gvwIncidents.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
			this.gvwIncidents.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
			this.gvwIncidents.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.GroupRow.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
			this.gvwIncidents.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
			this.gvwIncidents.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwIncidents.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwIncidents.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwIncidents.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(93)))), ((int)(((byte)(158)))), ((int)(((byte)(64)))));
			this.gvwIncidents.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
			this.gvwIncidents.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
			this.gvwIncidents.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(253)))), ((int)(((byte)(246)))));
			this.gvwIncidents.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
			this.gvwIncidents.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
			this.gvwIncidents.Appearance.Preview.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.Preview.Options.UseFont = true;
			this.gvwIncidents.Appearance.Preview.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
			this.gvwIncidents.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwIncidents.Appearance.Row.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.Row.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
			this.gvwIncidents.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
			this.gvwIncidents.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
			this.gvwIncidents.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.SelectedRow.Options.UseBorderColor = true;
			this.gvwIncidents.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwIncidents.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
			this.gvwIncidents.Appearance.TopNewRow.Options.UseBackColor = true;
			this.gvwIncidents.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
			this.gvwIncidents.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwIncidents.ColumnPanelRowHeight = 35;
			this.gvwIncidents.Columns.AddRange(new GridColumn[] {
            this.colID12,
            this.colIncidentNum,
            this.colIncidentTitle,
            this.colIncidentType,
            this.colIncidentDateTime,
            this.colIncidentLocation,
            this.colIncidentStatus,
            this.colIncidentCategory,
            this.colPersonReportingIncident,
            this.colSupervisor1,
            this.colIncidentReviewed,
            this.colShift,
            this.colPersonID,
            this.colClientID,
            this.colDepartmentID,
            this.colLocationID1,
            this.colCrewID,
            this.colReportedTo,
            this.colWitness,
            this.colOtherWitness,
            this.colDrugTest,
            this.colDrugTestResult,
            this.colAlcoholTest,
            this.colAlcoholTestResult,
            this.colAssetDamage,
            this.colDamageType,
            this.colDamageResponse,
            this.colFollowUpRequired});
			this.gvwIncidents.CustomizationFormBounds = new System.Drawing.Rectangle(1224, 358, 216, 283);
			this.gvwIncidents.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwIncidents.GridControl = this.xdgIncidents;
			this.gvwIncidents.GroupFormat = "[#image]{1} {2}";
			this.gvwIncidents.Name = "gvwIncidents";
			this.gvwIncidents.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwIncidents.OptionsBehavior.Editable = false;
			this.gvwIncidents.OptionsView.ColumnAutoWidth = false;
			this.gvwIncidents.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwIncidents.OptionsView.EnableAppearanceOddRow = true;
			this.gvwIncidents.OptionsView.ShowFooter = true;
			this.gvwIncidents.DoubleClick += new System.EventHandler(this.gvwIncidents_DoubleClick);
			// 
			// colID12
			// 
			this.colID12.FieldName = "ID";
			this.colID12.Name = "colID12";
			// 
			// colIncidentNum
			// 
			this.colIncidentNum.FieldName = "IncidentNum";
			this.colIncidentNum.Name = "colIncidentNum";
			this.colIncidentNum.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "IncidentNum", "{0}")});
			this.colIncidentNum.Visible = true;
			this.colIncidentNum.VisibleIndex = 1;
			// 
			// colIncidentTitle
			// 
			this.colIncidentTitle.FieldName = "IncidentTitle";
			this.colIncidentTitle.Name = "colIncidentTitle";
			this.colIncidentTitle.Visible = true;
			this.colIncidentTitle.VisibleIndex = 3;
			this.colIncidentTitle.Width = 146;
			// 
			// colIncidentType
			// 
			this.colIncidentType.ColumnEdit = this.lupIncidentType;
			this.colIncidentType.FieldName = "IncidentType";
			this.colIncidentType.Name = "colIncidentType";
			this.colIncidentType.Visible = true;
			this.colIncidentType.VisibleIndex = 4;
			// 
			// lupIncidentType
			// 
			this.lupIncidentType.AutoHeight = false;
			this.lupIncidentType.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupIncidentType.DataSource = this.bsIncidentType;
			this.lupIncidentType.DisplayMember = "Description";
			this.lupIncidentType.Name = "lupIncidentType";
			this.lupIncidentType.NullText = "";
			this.lupIncidentType.ValueMember = "ID";
			// 
			// bsIncidentType
			// 
			this.bsIncidentType.DataSource = typeof(IncidentType);
			// 
			// colIncidentDateTime
			// 
			this.colIncidentDateTime.FieldName = "IncidentDateTime";
			this.colIncidentDateTime.Name = "colIncidentDateTime";
			this.colIncidentDateTime.Visible = true;
			this.colIncidentDateTime.VisibleIndex = 5;
			// 
			// colIncidentLocation
			// 
			this.colIncidentLocation.FieldName = "IncidentLocation";
			this.colIncidentLocation.Name = "colIncidentLocation";
			this.colIncidentLocation.Visible = true;
			this.colIncidentLocation.VisibleIndex = 6;
			// 
			// colIncidentStatus
			// 
			this.colIncidentStatus.ColumnEdit = this.lupIncidentStatus;
			this.colIncidentStatus.FieldName = "IncidentStatus";
			this.colIncidentStatus.Name = "colIncidentStatus";
			this.colIncidentStatus.Visible = true;
			this.colIncidentStatus.VisibleIndex = 2;
			// 
			// lupIncidentStatus
			// 
			this.lupIncidentStatus.AutoHeight = false;
			this.lupIncidentStatus.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupIncidentStatus.DataSource = this.bsIncidentStatus;
			this.lupIncidentStatus.DisplayMember = "Description";
			this.lupIncidentStatus.Name = "lupIncidentStatus";
			this.lupIncidentStatus.NullText = "";
			this.lupIncidentStatus.ValueMember = "ID";
			// 
			// bsIncidentStatus
			// 
			this.bsIncidentStatus.DataSource = typeof(IncidentStatus);
			// 
			// colIncidentCategory
			// 
			this.colIncidentCategory.ColumnEdit = this.lupIncidentCategory;
			this.colIncidentCategory.FieldName = "IncidentCategory";
			this.colIncidentCategory.Name = "colIncidentCategory";
			this.colIncidentCategory.Visible = true;
			this.colIncidentCategory.VisibleIndex = 7;
			// 
			// lupIncidentCategory
			// 
			this.lupIncidentCategory.AutoHeight = false;
			this.lupIncidentCategory.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupIncidentCategory.DataSource = this.bsIncidentCategory;
			this.lupIncidentCategory.DisplayMember = "Description";
			this.lupIncidentCategory.Name = "lupIncidentCategory";
			this.lupIncidentCategory.NullText = "";
			this.lupIncidentCategory.ValueMember = "ID";
			// 
			// bsIncidentCategory
			// 
			this.bsIncidentCategory.DataSource = typeof(IncidentCategory);
			// 
			// colPersonReportingIncident
			// 
			this.colPersonReportingIncident.ColumnEdit = this.lupIncidentPeople;
			this.colPersonReportingIncident.FieldName = "PersonReportingIncident";
			this.colPersonReportingIncident.Name = "colPersonReportingIncident";
			this.colPersonReportingIncident.Visible = true;
			this.colPersonReportingIncident.VisibleIndex = 12;
			// 
			// lupIncidentPeople
			// 
			this.lupIncidentPeople.AutoHeight = false;
			this.lupIncidentPeople.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupIncidentPeople.DataSource = this.bsEmployees;
			this.lupIncidentPeople.DisplayMember = "AKA";
			this.lupIncidentPeople.DropDownRows = 20;
			this.lupIncidentPeople.Name = "lupIncidentPeople";
			this.lupIncidentPeople.NullText = "";
			this.lupIncidentPeople.ValueMember = "ID";
			// 
			// colSupervisor1
			// 
			this.colSupervisor1.Caption = "Supervisor";
			this.colSupervisor1.ColumnEdit = this.lupIncidentPeople;
			this.colSupervisor1.FieldName = "Supervisor";
			this.colSupervisor1.Name = "colSupervisor1";
			this.colSupervisor1.Visible = true;
			this.colSupervisor1.VisibleIndex = 13;
			// 
			// colIncidentReviewed
			// 
			this.colIncidentReviewed.FieldName = "IncidentReviewed";
			this.colIncidentReviewed.Name = "colIncidentReviewed";
			this.colIncidentReviewed.Visible = true;
			this.colIncidentReviewed.VisibleIndex = 14;
			// 
			// colShift
			// 
			this.colShift.FieldName = "Shift";
			this.colShift.Name = "colShift";
			// 
			// colPersonID
			// 
			this.colPersonID.Caption = "Person Involved";
			this.colPersonID.ColumnEdit = this.lupIncidentPeople;
			this.colPersonID.FieldName = "PersonID";
			this.colPersonID.Name = "colPersonID";
			this.colPersonID.Visible = true;
			this.colPersonID.VisibleIndex = 11;
			// 
			// colClientID
			// 
			this.colClientID.Caption = "Customer";
			this.colClientID.ColumnEdit = this.lupCustomers;
			this.colClientID.FieldName = "ClientID";
			this.colClientID.Name = "colClientID";
			this.colClientID.Visible = true;
			this.colClientID.VisibleIndex = 15;
			// 
			// lupCustomers
			// 
			this.lupCustomers.AutoHeight = false;
			this.lupCustomers.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupCustomers.DataSource = this.bsCustomers;
			this.lupCustomers.DisplayMember = "MainName";
			this.lupCustomers.DropDownRows = 20;
			this.lupCustomers.Name = "lupCustomers";
			this.lupCustomers.NullText = "";
			this.lupCustomers.ValueMember = "ID";
			// 
			// colDepartmentID
			// 
			this.colDepartmentID.Caption = "Department";
			this.colDepartmentID.ColumnEdit = this.lupDepartment;
			this.colDepartmentID.FieldName = "DepartmentID";
			this.colDepartmentID.Name = "colDepartmentID";
			this.colDepartmentID.Visible = true;
			this.colDepartmentID.VisibleIndex = 16;
			// 
			// lupDepartment
			// 
			this.lupDepartment.AutoHeight = false;
			this.lupDepartment.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupDepartment.DataSource = this.bsDepartments;
			this.lupDepartment.DisplayMember = "Name";
			this.lupDepartment.Name = "lupDepartment";
			this.lupDepartment.NullText = "";
			this.lupDepartment.ValueMember = "ID";
			// 
			// colLocationID1
			// 
			this.colLocationID1.Caption = "Location";
			this.colLocationID1.FieldName = "LocationID";
			this.colLocationID1.Name = "colLocationID1";
			// 
			// colCrewID
			// 
			this.colCrewID.Caption = "Crew";
			this.colCrewID.ColumnEdit = this.lupCrew;
			this.colCrewID.FieldName = "CrewID";
			this.colCrewID.Name = "colCrewID";
			// 
			// lupCrew
			// 
			this.lupCrew.AutoHeight = false;
			this.lupCrew.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupCrew.Name = "lupCrew";
			// 
			// colReportedTo
			// 
			this.colReportedTo.ColumnEdit = this.lupIncidentPeople;
			this.colReportedTo.FieldName = "ReportedTo";
			this.colReportedTo.Name = "colReportedTo";
			this.colReportedTo.Visible = true;
			this.colReportedTo.VisibleIndex = 17;
			// 
			// colWitness
			// 
			this.colWitness.ColumnEdit = this.lupIncidentPeople;
			this.colWitness.FieldName = "Witness";
			this.colWitness.Name = "colWitness";
			this.colWitness.Visible = true;
			this.colWitness.VisibleIndex = 18;
			// 
			// colOtherWitness
			// 
			this.colOtherWitness.FieldName = "OtherWitness";
			this.colOtherWitness.Name = "colOtherWitness";
			this.colOtherWitness.Visible = true;
			this.colOtherWitness.VisibleIndex = 19;
			// 
			// colDrugTest
			// 
			this.colDrugTest.FieldName = "DrugTest";
			this.colDrugTest.Name = "colDrugTest";
			this.colDrugTest.Visible = true;
			this.colDrugTest.VisibleIndex = 20;
			// 
			// colDrugTestResult
			// 
			this.colDrugTestResult.FieldName = "DrugTestResult";
			this.colDrugTestResult.Name = "colDrugTestResult";
			this.colDrugTestResult.Visible = true;
			this.colDrugTestResult.VisibleIndex = 21;
			// 
			// colAlcoholTest
			// 
			this.colAlcoholTest.FieldName = "AlcoholTest";
			this.colAlcoholTest.Name = "colAlcoholTest";
			this.colAlcoholTest.Visible = true;
			this.colAlcoholTest.VisibleIndex = 22;
			// 
			// colAlcoholTestResult
			// 
			this.colAlcoholTestResult.FieldName = "AlcoholTestResult";
			this.colAlcoholTestResult.Name = "colAlcoholTestResult";
			this.colAlcoholTestResult.Visible = true;
			this.colAlcoholTestResult.VisibleIndex = 23;
			// 
			// colAssetDamage
			// 
			this.colAssetDamage.FieldName = "AssetDamage";
			this.colAssetDamage.Name = "colAssetDamage";
			this.colAssetDamage.Visible = true;
			this.colAssetDamage.VisibleIndex = 8;
			this.colAssetDamage.Width = 223;
			// 
			// colDamageType
			// 
			this.colDamageType.ColumnEdit = this.lupDamageType;
			this.colDamageType.FieldName = "DamageType";
			this.colDamageType.Name = "colDamageType";
			this.colDamageType.Visible = true;
			this.colDamageType.VisibleIndex = 9;
			// 
			// lupDamageType
			// 
			this.lupDamageType.AutoHeight = false;
			this.lupDamageType.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupDamageType.DataSource = this.bsDamageType;
			this.lupDamageType.DisplayMember = "Description";
			this.lupDamageType.Name = "lupDamageType";
			this.lupDamageType.NullText = "";
			this.lupDamageType.ValueMember = "ID";
			// 
			// bsDamageType
			// 
			this.bsDamageType.DataSource = typeof(DamageType);
			// 
			// colDamageResponse
			// 
			this.colDamageResponse.ColumnEdit = this.lupDamageResponse;
			this.colDamageResponse.FieldName = "DamageResponse";
			this.colDamageResponse.Name = "colDamageResponse";
			this.colDamageResponse.Visible = true;
			this.colDamageResponse.VisibleIndex = 10;
			// 
			// lupDamageResponse
			// 
			this.lupDamageResponse.AutoHeight = false;
			this.lupDamageResponse.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupDamageResponse.DataSource = this.bsDamageResponse;
			this.lupDamageResponse.DisplayMember = "Description";
			this.lupDamageResponse.Name = "lupDamageResponse";
			this.lupDamageResponse.NullText = "";
			this.lupDamageResponse.ValueMember = "ID";
			// 
			// bsDamageResponse
			// 
			this.bsDamageResponse.DataSource = typeof(DamageResponse);
			// 
			// colFollowUpRequired
			// 
			this.colFollowUpRequired.FieldName = "FollowUpRequired";
			this.colFollowUpRequired.Name = "colFollowUpRequired";
			this.colFollowUpRequired.Visible = true;
			this.colFollowUpRequired.VisibleIndex = 0;
			// 
			// lupAssetStatus
			// 
			this.lupAssetStatus.AutoHeight = false;
			this.lupAssetStatus.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupAssetStatus.DataSource = this.bsStatus;
			this.lupAssetStatus.DisplayMember = "StatusDescription";
			this.lupAssetStatus.Name = "lupAssetStatus";
			this.lupAssetStatus.NullText = "";
			this.lupAssetStatus.ValueMember = "ID";
			// 
			// lupAssetType
			// 
			this.lupAssetType.AutoHeight = false;
			this.lupAssetType.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupAssetType.DataSource = this.bsEquipmentTypes;
			this.lupAssetType.DisplayMember = "Description";
			this.lupAssetType.Name = "lupAssetType";
			this.lupAssetType.NullText = "";
			this.lupAssetType.ValueMember = "ID";
			// 
			// lupAssetCategory
			// 
			this.lupAssetCategory.AutoHeight = false;
			this.lupAssetCategory.Buttons.AddRange(new[] { new EditorButton(ButtonPredefines.Combo) });
			this.lupAssetCategory.DataSource = this.bsCategory;
			this.lupAssetCategory.DisplayMember = "Description";
			this.lupAssetCategory.Name = "lupAssetCategory";
			this.lupAssetCategory.NullText = "";
			this.lupAssetCategory.ValueMember = "ID";
			// 
			// xtabActivities
			// 
			this.xtabActivities.Controls.Add(this.xcbActivities);
			this.xtabActivities.Name = "xtabActivities";
			this.xtabActivities.Size = new System.Drawing.Size(976, 327);
			this.xtabActivities.Text = "Activities";
			// 
			// xcbActivities
			// 
			this.xcbActivities.DataSource = this.bsActivities;
			this.xcbActivities.Dock = DockStyle.Fill;
			this.xcbActivities.Location = new System.Drawing.Point(0, 0);
			this.xcbActivities.MainView = this.gvwActivities;
			this.xcbActivities.MenuManager = this.barManager;
			this.xcbActivities.Name = "xcbActivities";
			this.xcbActivities.Size = new System.Drawing.Size(976, 327);
			this.xcbActivities.TabIndex = 0;
			this.xcbActivities.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwActivities});
			// 
			// bsActivities
			// 
			this.bsActivities.DataSource = typeof(Activity);
			// 
			// gvwActivities
			// 
			this.gvwActivities.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwActivities.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwActivities.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwActivities.ColumnPanelRowHeight = 35;
			this.gvwActivities.Columns.AddRange(new GridColumn[] {
            this.colID2,
            this.colActivityDate,
            this.colActivityUser,
            this.colActivityType,
            this.colCustomerID2,
            this.colJobID1,
            this.colDetails});
			this.gvwActivities.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwActivities.GridControl = this.xcbActivities;
			this.gvwActivities.Name = "gvwActivities";
			this.gvwActivities.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwActivities.OptionsBehavior.Editable = false;
			this.gvwActivities.OptionsView.ColumnAutoWidth = false;
			this.gvwActivities.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwActivities.OptionsView.EnableAppearanceOddRow = true;
			this.gvwActivities.OptionsView.ShowFooter = true;
			this.gvwActivities.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colActivityDate, DevExpress.Data.ColumnSortOrder.Descending)});
			// 
			// colID2
			// 
			this.colID2.FieldName = "ID";
			this.colID2.Name = "colID2";
			// 
			// colActivityDate
			// 
			this.colActivityDate.FieldName = "ActivityDate";
			this.colActivityDate.Name = "colActivityDate";
			this.colActivityDate.Visible = true;
			this.colActivityDate.VisibleIndex = 0;
			// 
			// colActivityUser
			// 
			this.colActivityUser.FieldName = "ActivityUser";
			this.colActivityUser.Name = "colActivityUser";
			this.colActivityUser.Visible = true;
			this.colActivityUser.VisibleIndex = 2;
			// 
			// colActivityType
			// 
			this.colActivityType.FieldName = "ActivityType";
			this.colActivityType.Name = "colActivityType";
			this.colActivityType.Visible = true;
			this.colActivityType.VisibleIndex = 3;
			this.colActivityType.Width = 73;
			// 
			// colCustomerID2
			// 
			this.colCustomerID2.Caption = "Customer";
			this.colCustomerID2.FieldName = "CustomerID";
			this.colCustomerID2.Name = "colCustomerID2";
			this.colCustomerID2.Visible = true;
			this.colCustomerID2.VisibleIndex = 4;
			this.colCustomerID2.Width = 100;
			// 
			// colJobID1
			// 
			this.colJobID1.Caption = "Job";
			this.colJobID1.FieldName = "JobID";
			this.colJobID1.Name = "colJobID1";
			this.colJobID1.Visible = true;
			this.colJobID1.VisibleIndex = 5;
			this.colJobID1.Width = 92;
			// 
			// colDetails
			// 
			this.colDetails.FieldName = "Details";
			this.colDetails.Name = "colDetails";
			this.colDetails.Visible = true;
			this.colDetails.VisibleIndex = 1;
			this.colDetails.Width = 328;
                     
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(977, 587);
            ControlBox = false;
            Controls.Add(grpEquip);
            Controls.Add(xtabEquipment);
            Controls.Add(barDockControlLeft);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            MinimizeBox = false;
            Name = "CRUDEquipment";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Asset Details";
            Load += new System.EventHandler(CRUDEquipment_Load);
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupJobTypes2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsVehicleTrans)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupJobs)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gvwEquipFuel)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupDocTypes)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsDocTypes)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gvwDocManagement)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupDocCats)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsDocCats)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xdgDocManagement)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtDescrip.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtModel.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtPlantID.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbOwners.Properties)).EndInit();
			this.xtabEquipDetails.ResumeLayout(false);
			this.xtabEquipDetails.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.grpHourServicing)).EndInit();
			this.grpHourServicing.ResumeLayout(false);
			this.grpHourServicing.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.spinNextServiceHours.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinCurrentHours.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinLastServicedHours.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinMaintIntervalHours.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grpOdoServicing)).EndInit();
			this.grpOdoServicing.ResumeLayout(false);
			this.grpOdoServicing.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.spinCurrentKilometres.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinNextServiceKilometres.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinLastServicedKlms.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinMaintIntervalKilometres.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grpMonthServicing)).EndInit();
			this.grpMonthServicing.ResumeLayout(false);
			this.grpMonthServicing.PerformLayout();
        }
    }
}
