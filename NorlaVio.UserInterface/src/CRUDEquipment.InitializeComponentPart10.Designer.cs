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
using System.Collections.Generic;
using Arrow.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {
        private void InitializeComponentPart10()
        {

            // 
            // xdgTSActivities
            // 
            this.xdgTSActivities.Location = new System.Drawing.Point(0, 0);
            this.xdgTSActivities.MainView = this.gvwTSActivities;
            this.xdgTSActivities.MenuManager = this.barManager;
            this.xdgTSActivities.Name = "xdgTSActivities";
            this.xdgTSActivities.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit60,
            this.repositoryItemLookUpEdit61,
            this.repositoryItemLookUpEdit62,
            this.repositoryItemLookUpEdit63,
            this.repositoryItemLookUpEdit64,
            this.repositoryItemLookUpEdit65,
            this.repositoryItemLookUpEdit66,
            this.repositoryItemLookUpEdit67,
            this.repositoryItemLookUpEdit68,
            this.repositoryItemLookUpEdit69,
            this.repositoryItemLookUpEdit57,
            this.repositoryItemLookUpEdit70,
            this.repositoryItemLookUpEdit71,
            this.repositoryItemLookUpEdit58,
            this.repositoryItemLookUpEdit59,
            this.lupTimeSheet,
            this.lupPCRs,
            this.lupEmps,
            this.lupSite});
            this.xdgTSActivities.Size = new System.Drawing.Size(976, 327);
            this.xdgTSActivities.TabIndex = 2;
            this.xdgTSActivities.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTSActivities});
            // 
            // bsTSActivities
            // 
            this.bsTSActivities.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheetActivity);
            // 
            // gvwTSActivities
            // 
            this.gvwTSActivities.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTSActivities.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTSActivities.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(190)))), ((int)(((byte)(243)))));
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.Empty.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(231)))), ((int)(((byte)(242)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTSActivities.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTSActivities.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwTSActivities.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.gvwTSActivities.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(49)))), ((int)(((byte)(106)))), ((int)(((byte)(197)))));
            this.gvwTSActivities.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTSActivities.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTSActivities.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwTSActivities.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTSActivities.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvwTSActivities.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.GroupRow.Options.UseFont = true;
            this.gvwTSActivities.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTSActivities.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTSActivities.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTSActivities.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwTSActivities.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwTSActivities.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwTSActivities.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwTSActivities.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(153)))), ((int)(((byte)(228)))));
            this.gvwTSActivities.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(224)))), ((int)(((byte)(251)))));
            this.gvwTSActivities.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwTSActivities.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(252)))), ((int)(((byte)(255)))));
            this.gvwTSActivities.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(129)))), ((int)(((byte)(185)))));
            this.gvwTSActivities.Appearance.Preview.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.Preview.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwTSActivities.Appearance.Row.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.Row.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(69)))), ((int)(((byte)(126)))), ((int)(((byte)(217)))));
            this.gvwTSActivities.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTSActivities.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwTSActivities.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwTSActivities.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwTSActivities.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwTSActivities.ColumnPanelRowHeight = 35;
            this.gvwTSActivities.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID11,
            this.colTimeSheetID,
            this.colTotalTime,
            this.colActivityID,
            this.colActivityDescription,
            this.colSite,
            this.colEmployeeID1,
            this.colTotalDistance,
            this.colHoleDia});
            this.gvwTSActivities.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvwTSActivities.GridControl = this.xdgTSActivities;
            this.gvwTSActivities.GroupFormat = "[#image]{1} {2}";
            this.gvwTSActivities.Name = "gvwTSActivities";
            this.gvwTSActivities.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwTSActivities.OptionsBehavior.Editable = false;
            this.gvwTSActivities.OptionsView.ColumnAutoWidth = false;
            this.gvwTSActivities.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwTSActivities.OptionsView.EnableAppearanceOddRow = true;
            this.gvwTSActivities.OptionsView.ShowFooter = true;
            this.gvwTSActivities.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTimeSheetID, DevExpress.Data.ColumnSortOrder.Descending)});
            // 
            // colID11
            // 
            this.colID11.FieldName = "ID";
            this.colID11.Name = "colID11";
            // 
            // colTimeSheetID
            // 
            this.colTimeSheetID.Caption = "Time Sheet";
            this.colTimeSheetID.ColumnEdit = this.lupTimeSheet;
            this.colTimeSheetID.FieldName = "TimeSheetID";
            this.colTimeSheetID.Name = "colTimeSheetID";
            this.colTimeSheetID.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TimeSheetID", "{0}")});
            this.colTimeSheetID.Visible = true;
            this.colTimeSheetID.VisibleIndex = 0;
            // 
            // lupTimeSheet
            // 
            this.lupTimeSheet.AutoHeight = false;
            this.lupTimeSheet.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTimeSheet.DataSource = this.bsTimesheets;
            this.lupTimeSheet.DisplayMember = "TimeSheetNum";
            this.lupTimeSheet.DropDownRows = 20;
            this.lupTimeSheet.Name = "lupTimeSheet";
            this.lupTimeSheet.NullText = "";
            this.lupTimeSheet.ValueMember = "ID";
            // 
            // colTotalTime
            // 
            this.colTotalTime.FieldName = "TotalTime";
            this.colTotalTime.Name = "colTotalTime";
            this.colTotalTime.OptionsColumn.ReadOnly = true;
            this.colTotalTime.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalTime", "SUM={0:0.##}")});
            this.colTotalTime.Visible = true;
            this.colTotalTime.VisibleIndex = 1;
            // 
            // colActivityID
            // 
            this.colActivityID.Caption = "Activity";
            this.colActivityID.ColumnEdit = this.lupPCRs;
            this.colActivityID.FieldName = "ActivityID";
            this.colActivityID.Name = "colActivityID";
            this.colActivityID.Visible = true;
            this.colActivityID.VisibleIndex = 3;
            this.colActivityID.Width = 225;
            // 
            // lupPCRs
            // 
            this.lupPCRs.AutoHeight = false;
            this.lupPCRs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupPCRs.DataSource = this.bsPCRs;
            this.lupPCRs.DisplayMember = "RateName";
            this.lupPCRs.Name = "lupPCRs";
            this.lupPCRs.NullText = "";
            this.lupPCRs.ValueMember = "ID";
            // 
            // bsPCRs
            // 
            this.bsPCRs.DataSource = typeof(NorlaVio.BusinessEntities.ProjectChargeRate);
            // 
            // colActivityDescription
            // 
            this.colActivityDescription.FieldName = "ActivityDescription";
            this.colActivityDescription.Name = "colActivityDescription";
            this.colActivityDescription.Visible = true;
            this.colActivityDescription.VisibleIndex = 4;
            this.colActivityDescription.Width = 224;
            // 
            // colSite
            // 
            this.colSite.ColumnEdit = this.lupSite;
            this.colSite.FieldName = "Site";
            this.colSite.Name = "colSite";
            this.colSite.Visible = true;
            this.colSite.VisibleIndex = 6;
            this.colSite.Width = 104;
            // 
            // lupSite
            // 
            this.lupSite.AutoHeight = false;
            this.lupSite.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSite.DataSource = this.bsSite;
            this.lupSite.DisplayMember = "Description";
            this.lupSite.Name = "lupSite";
            this.lupSite.NullText = "";
            this.lupSite.ValueMember = "ID";
            // 
            // bsSite
            // 
            this.bsSite.DataSource = typeof(NorlaVio.BusinessEntities.Site);
            // 
            // colEmployeeID1
            // 
            this.colEmployeeID1.Caption = "Person";
            this.colEmployeeID1.ColumnEdit = this.lupEmps;
            this.colEmployeeID1.FieldName = "EmployeeID";
            this.colEmployeeID1.Name = "colEmployeeID1";
            this.colEmployeeID1.Visible = true;
            this.colEmployeeID1.VisibleIndex = 5;
            this.colEmployeeID1.Width = 97;
            // 
            // lupEmps
            // 
            this.lupEmps.AutoHeight = false;
            this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmps.DataSource = this.bsEmployees;
            this.lupEmps.DisplayMember = "AKA";
            this.lupEmps.DropDownRows = 20;
            this.lupEmps.Name = "lupEmps";
            this.lupEmps.NullText = "";
            this.lupEmps.ValueMember = "ID";
            // 
            // colTotalDistance
            // 
            this.colTotalDistance.FieldName = "TotalDistance";
            this.colTotalDistance.Name = "colTotalDistance";
            this.colTotalDistance.OptionsColumn.ReadOnly = true;
            this.colTotalDistance.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalDistance", "SUM={0:0.##}")});
            this.colTotalDistance.Visible = true;
            this.colTotalDistance.VisibleIndex = 2;
            // 
            // colHoleDia
            // 
            this.colHoleDia.FieldName = "HoleDia";
            this.colHoleDia.Name = "colHoleDia";
            // 
            // repositoryItemLookUpEdit60
            // 
            this.repositoryItemLookUpEdit60.AutoHeight = false;
            this.repositoryItemLookUpEdit60.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit60.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit60.DisplayMember = "Name";
            this.repositoryItemLookUpEdit60.Name = "repositoryItemLookUpEdit60";
            this.repositoryItemLookUpEdit60.NullText = "";
            this.repositoryItemLookUpEdit60.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit61
            // 
            this.repositoryItemLookUpEdit61.AutoHeight = false;
            this.repositoryItemLookUpEdit61.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit61.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit61.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit61.DropDownRows = 20;
            this.repositoryItemLookUpEdit61.Name = "repositoryItemLookUpEdit61";
            this.repositoryItemLookUpEdit61.NullText = "";
            this.repositoryItemLookUpEdit61.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit62
            // 
            this.repositoryItemLookUpEdit62.AutoHeight = false;
            this.repositoryItemLookUpEdit62.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit62.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit62.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit62.Name = "repositoryItemLookUpEdit62";
            this.repositoryItemLookUpEdit62.NullText = "";
            this.repositoryItemLookUpEdit62.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit63
            // 
            this.repositoryItemLookUpEdit63.AutoHeight = false;
            this.repositoryItemLookUpEdit63.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit63.DisplayMember = "Name";
            this.repositoryItemLookUpEdit63.Name = "repositoryItemLookUpEdit63";
            this.repositoryItemLookUpEdit63.NullText = "";
            this.repositoryItemLookUpEdit63.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit64
            // 
            this.repositoryItemLookUpEdit64.AutoHeight = false;
            this.repositoryItemLookUpEdit64.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit64.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit64.Name = "repositoryItemLookUpEdit64";
            this.repositoryItemLookUpEdit64.NullText = "";
            this.repositoryItemLookUpEdit64.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit65
            // 
            this.repositoryItemLookUpEdit65.AutoHeight = false;
            this.repositoryItemLookUpEdit65.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit65.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit65.DisplayMember = "Description";
            this.repositoryItemLookUpEdit65.Name = "repositoryItemLookUpEdit65";
            this.repositoryItemLookUpEdit65.NullText = "";
            this.repositoryItemLookUpEdit65.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit66
            // 
            this.repositoryItemLookUpEdit66.AutoHeight = false;
            this.repositoryItemLookUpEdit66.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit66.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit66.DisplayMember = "Description";
            this.repositoryItemLookUpEdit66.Name = "repositoryItemLookUpEdit66";
            this.repositoryItemLookUpEdit66.NullText = "";
            this.repositoryItemLookUpEdit66.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit67
            // 
            this.repositoryItemLookUpEdit67.AutoHeight = false;
            this.repositoryItemLookUpEdit67.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit67.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit67.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit67.DropDownRows = 15;
            this.repositoryItemLookUpEdit67.Name = "repositoryItemLookUpEdit67";
            this.repositoryItemLookUpEdit67.NullText = "";
            this.repositoryItemLookUpEdit67.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit68
            // 
            this.repositoryItemLookUpEdit68.AutoHeight = false;
            this.repositoryItemLookUpEdit68.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit68.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit68.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit68.DropDownRows = 20;
            this.repositoryItemLookUpEdit68.Name = "repositoryItemLookUpEdit68";
            this.repositoryItemLookUpEdit68.NullText = "";
            this.repositoryItemLookUpEdit68.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit69
            // 
            this.repositoryItemLookUpEdit69.AutoHeight = false;
            this.repositoryItemLookUpEdit69.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit69.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit69.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit69.DropDownRows = 20;
            this.repositoryItemLookUpEdit69.Name = "repositoryItemLookUpEdit69";
            this.repositoryItemLookUpEdit69.NullText = "";
            this.repositoryItemLookUpEdit69.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit57
            // 
            this.repositoryItemLookUpEdit57.AutoHeight = false;
            this.repositoryItemLookUpEdit57.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit57.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit57.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit57.Name = "repositoryItemLookUpEdit57";
            this.repositoryItemLookUpEdit57.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit70
            // 
            this.repositoryItemLookUpEdit70.AutoHeight = false;
            this.repositoryItemLookUpEdit70.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit70.Name = "repositoryItemLookUpEdit70";
            // 
            // repositoryItemLookUpEdit71
            // 
            this.repositoryItemLookUpEdit71.AutoHeight = false;
            this.repositoryItemLookUpEdit71.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit71.DisplayMember = "Description";
            this.repositoryItemLookUpEdit71.Name = "repositoryItemLookUpEdit71";
            this.repositoryItemLookUpEdit71.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit58
            // 
            this.repositoryItemLookUpEdit58.AutoHeight = false;
            this.repositoryItemLookUpEdit58.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit58.DataSource = this.bsProjects;
            this.repositoryItemLookUpEdit58.DisplayMember = "ProjectNum";
            this.repositoryItemLookUpEdit58.Name = "repositoryItemLookUpEdit58";
            this.repositoryItemLookUpEdit58.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit59
            // 
            this.repositoryItemLookUpEdit59.AutoHeight = false;
            this.repositoryItemLookUpEdit59.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit59.DataSource = this.bsTimesheetJobs;
            this.repositoryItemLookUpEdit59.DisplayMember = "JobNum";
            this.repositoryItemLookUpEdit59.Name = "repositoryItemLookUpEdit59";
            this.repositoryItemLookUpEdit59.ValueMember = "ID";
            // 
            // xtabFuel
            // 
            this.xtabFuel.Controls.Add(this.xdgFuel);
            this.xtabFuel.Name = "xtabFuel";
            this.xtabFuel.Size = new System.Drawing.Size(976, 327);
            this.xtabFuel.Text = "Fuel";
            // 
            // xdgFuel
            // 
            this.xdgFuel.DataSource = this.bsFuel;
            this.xdgFuel.Dock = DockStyle.Fill;
            this.xdgFuel.Location = new System.Drawing.Point(0, 0);
            this.xdgFuel.MainView = this.gvwFuel;
            this.xdgFuel.MenuManager = this.barManager;
            this.xdgFuel.Name = "xdgFuel";
            this.xdgFuel.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupAssets,
            this.lupPeople});
            this.xdgFuel.Size = new System.Drawing.Size(976, 327);
            this.xdgFuel.TabIndex = 11;
            this.xdgFuel.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwFuel});
            // 
            // bsFuel
            // 
            this.bsFuel.DataSource = typeof(NorlaVio.BusinessEntities.VehicleTransaction);
            // 
            // gvwFuel
            // 
            this.gvwFuel.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwFuel.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwFuel.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwFuel.ColumnPanelRowHeight = 35;
            this.gvwFuel.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colFuelID,
            this.colVehicleID,
            this.colFuelDate,
            this.colTransType,
            this.colGLCode,
            this.colTransTotal,
            this.gridColumn4,
            this.colLocationID,
            this.colEmpID,
            this.colBowserReading,
            this.colFuelLitres,
            this.colHourMeter,
            this.colOdo});
            this.gvwFuel.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvwFuel.GridControl = this.xdgFuel;
            this.gvwFuel.GroupFormat = "[#image]{1} {2}";
            this.gvwFuel.Name = "gvwFuel";
            this.gvwFuel.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwFuel.OptionsBehavior.Editable = false;
            this.gvwFuel.OptionsView.ColumnAutoWidth = false;
            this.gvwFuel.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwFuel.OptionsView.EnableAppearanceOddRow = true;
            this.gvwFuel.OptionsView.ShowFooter = true;
            this.gvwFuel.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colFuelDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwFuel.DoubleClick += new System.EventHandler(this.gvwFuel_DoubleClick);
            // 
            // colFuelID
            // 
            this.colFuelID.FieldName = "ID";
            this.colFuelID.Name = "colFuelID";
            this.colFuelID.Width = 100;
            // 
            // colVehicleID
            // 
            this.colVehicleID.Caption = "Asset";
            this.colVehicleID.ColumnEdit = this.lupAssets;
            this.colVehicleID.FieldName = "VehicleID";
            this.colVehicleID.Name = "colVehicleID";
            this.colVehicleID.Width = 100;
            // 
            // lupAssets
            // 
            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssets.DisplayMember = "Descrip";
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            // 
            // colFuelDate
            // 
            this.colFuelDate.Caption = "Date";
            this.colFuelDate.FieldName = "TransDate";
            this.colFuelDate.Name = "colFuelDate";
            this.colFuelDate.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TransDate", "{0}")});
            this.colFuelDate.Visible = true;
            this.colFuelDate.VisibleIndex = 0;
            this.colFuelDate.Width = 100;
            // 
            // colTransType
            // 
            this.colTransType.Caption = "Type";
            this.colTransType.FieldName = "TransType";
            this.colTransType.Name = "colTransType";
            this.colTransType.Width = 100;
            // 
            // colGLCode
            // 
            this.colGLCode.Caption = "GL Code";
            this.colGLCode.FieldName = "GLCode";
            this.colGLCode.Name = "colGLCode";
            this.colGLCode.Width = 100;
            // 
            // colTransTotal
            // 
            this.colTransTotal.Caption = "Cost";
            this.colTransTotal.DisplayFormat.FormatString = "{0:c}";
            this.colTransTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colTransTotal.FieldName = "TransTotal";
            this.colTransTotal.Name = "colTransTotal";
            this.colTransTotal.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TransTotal", "SUM={0:c}")});
            this.colTransTotal.Visible = true;
            this.colTransTotal.VisibleIndex = 2;
            this.colTransTotal.Width = 83;
            // 
            // gridColumn4
            // 
            this.gridColumn4.Caption = "Key";
            this.gridColumn4.FieldName = "KeyID";
            this.gridColumn4.Name = "gridColumn4";
            this.gridColumn4.Width = 100;
            // 
            // colLocationID
            // 
            this.colLocationID.Caption = "Location";
            this.colLocationID.FieldName = "LocationID";
            this.colLocationID.Name = "colLocationID";
            this.colLocationID.Width = 100;
            // 
            // colEmpID
            // 
            this.colEmpID.Caption = "Who";
            this.colEmpID.ColumnEdit = this.lupPeople;
            this.colEmpID.FieldName = "EmpID";
            this.colEmpID.Name = "colEmpID";
            this.colEmpID.Visible = true;
            this.colEmpID.VisibleIndex = 1;
            this.colEmpID.Width = 167;
            // 
            // lupPeople
            // 
            this.lupPeople.AutoHeight = false;
            this.lupPeople.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupPeople.DataSource = this.bsEmployees;
            this.lupPeople.DisplayMember = "AKA";
            this.lupPeople.Name = "lupPeople";
            this.lupPeople.NullText = "";
            this.lupPeople.ValueMember = "ID";
            // 
            // colBowserReading
            // 
            this.colBowserReading.Caption = "Bowser Reading";
            this.colBowserReading.FieldName = "BowserReading";
            this.colBowserReading.Name = "colBowserReading";
            this.colBowserReading.Width = 100;
            // 
            // colFuelLitres
            // 
            this.colFuelLitres.Caption = "Litres";
            this.colFuelLitres.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colFuelLitres.FieldName = "Litres";
            this.colFuelLitres.Name = "colFuelLitres";
            this.colFuelLitres.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Litres", "SUM={0:0.##}")});
            this.colFuelLitres.Visible = true;
            this.colFuelLitres.VisibleIndex = 3;
            this.colFuelLitres.Width = 95;
            // 
            // colHourMeter
            // 
            this.colHourMeter.Caption = "Hours";
            this.colHourMeter.FieldName = "Hours";
            this.colHourMeter.Name = "colHourMeter";
            this.colHourMeter.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max, "Hours", "MAX={0}")});
            this.colHourMeter.Visible = true;
            this.colHourMeter.VisibleIndex = 4;
            this.colHourMeter.Width = 87;
            // 
            // colOdo
            // 
            this.colOdo.Caption = "Kilometres";
            this.colOdo.FieldName = "Kilometres";
            this.colOdo.Name = "colOdo";
            this.colOdo.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max, "Kilometres", "MAX={0}")});
            this.colOdo.Visible = true;
            this.colOdo.VisibleIndex = 5;
            this.colOdo.Width = 94;
            // 
            // xtabAprovedParts
            // 
            this.xtabAprovedParts.Controls.Add(this.xdgApprovedParts);
            this.xtabAprovedParts.Name = "xtabAprovedParts";
            this.xtabAprovedParts.Size = new System.Drawing.Size(976, 327);
            this.xtabAprovedParts.Text = "Approved Parts";
            // 
            // xdgApprovedParts
            // 
            this.xdgApprovedParts.DataSource = this.bsApprovedParts;
            this.xdgApprovedParts.Dock = DockStyle.Fill;
            this.xdgApprovedParts.Location = new System.Drawing.Point(0, 0);
            this.xdgApprovedParts.MainView = this.gvwApprovedParts;
            this.xdgApprovedParts.MenuManager = this.barManager;
            this.xdgApprovedParts.Name = "xdgApprovedParts";
            this.xdgApprovedParts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit45,
            this.repositoryItemLookUpEdit46,
            this.repositoryItemLookUpEdit47,
            this.repositoryItemLookUpEdit48,
            this.repositoryItemLookUpEdit49,
            this.repositoryItemLookUpEdit50,
            this.repositoryItemLookUpEdit51,
            this.repositoryItemLookUpEdit52,
            this.repositoryItemLookUpEdit53,
            this.repositoryItemLookUpEdit54,
            this.lupStockItems});
            this.xdgApprovedParts.Size = new System.Drawing.Size(976, 327);
            this.xdgApprovedParts.TabIndex = 3;
            this.xdgApprovedParts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwApprovedParts});
            // 
            // bsApprovedParts
            // 
            this.bsApprovedParts.DataSource = typeof(NorlaVio.BusinessEntities.ApprovedPart);
            // 
            // gvwApprovedParts
            // 
            this.gvwApprovedParts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.Empty.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.FilterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwApprovedParts.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwApprovedParts.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwApprovedParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.GroupButton.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwApprovedParts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwApprovedParts.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwApprovedParts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwApprovedParts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwApprovedParts.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwApprovedParts.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwApprovedParts.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwApprovedParts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwApprovedParts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwApprovedParts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwApprovedParts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwApprovedParts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(93)))), ((int)(((byte)(158)))), ((int)(((byte)(64)))));
            this.gvwApprovedParts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
        }
    }
}
