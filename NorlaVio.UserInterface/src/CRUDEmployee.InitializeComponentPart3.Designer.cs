using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using DevExpress.XtraEditors.Repository;

namespace NorlaVio
{
    partial class CRUDEmployee
    {

        private void InitializeComponentPart3()
        {
            this.colCertCat.VisibleIndex = 3;
            this.colCertCat.Width = 199;
            this.lupCertCats.AutoHeight = false;
            this.lupCertCats.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertCats.DataSource = this.bsCertCats;
            this.lupCertCats.DisplayMember = "Description";
            this.lupCertCats.Name = "lupCertCats";
            this.lupCertCats.NullText = "";
            this.lupCertCats.ValueMember = "ID";

            this.bsCertCats.DataSource = typeof(NorlaVio.BusinessEntities.CertificationCategory);

            this.colCertAssets.Caption = "Asset";
            this.colCertAssets.ColumnEdit = this.lupAssets;
            this.colCertAssets.FieldName = "AssetID";
            this.colCertAssets.Name = "colCertAssets";
            this.colCertAssets.Visible = true;
            this.colCertAssets.VisibleIndex = 6;
            this.colCertAssets.Width = 100;

            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssets.DataSource = this.bsEquipment;
            this.lupAssets.DisplayMember = "Descrip";
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);

            this.colCertDocs.Caption = "Doc";
            this.colCertDocs.FieldName = "DocID";
            this.colCertDocs.Name = "colCertDocs";
            this.colCertDocs.Visible = true;
            this.colCertDocs.VisibleIndex = 9;
            this.colCertDocs.Width = 100;

            this.colCertAuthorised.Caption = "Authorised By";
            this.colCertAuthorised.ColumnEdit = this.lupEmps;
            this.colCertAuthorised.FieldName = "AuthorisedBy";
            this.colCertAuthorised.Name = "colCertAuthorised";
            this.colCertAuthorised.Visible = true;
            this.colCertAuthorised.VisibleIndex = 8;
            this.colCertAuthorised.Width = 100;

            this.lupEmps.AutoHeight = false;
            this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmps.DataSource = this.bsEmployee;
            this.lupEmps.DisplayMember = "AKA";
            this.lupEmps.Name = "lupEmps";
            this.lupEmps.NullText = "";
            this.lupEmps.ValueMember = "ID";

            this.colCertDate.Caption = "Certification Date";
            this.colCertDate.FieldName = "CertificationDate";
            this.colCertDate.Name = "colCertDate";
            this.colCertDate.Visible = true;
            this.colCertDate.VisibleIndex = 2;
            this.colCertDate.Width = 100;

            this.colCertExpiry.Caption = "Expiry Date";
            this.colCertExpiry.FieldName = "ExpiryDate";
            this.colCertExpiry.Name = "colCertExpiry";
            colCertExpiry.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Min, "ExpiryDate", "MIN   ={0}")});
            this.colCertExpiry.Visible = true;
            this.colCertExpiry.VisibleIndex = 1;
            this.colCertExpiry.Width = 100;

            this.colCertApproval.Caption = "Certification Approval";
            this.colCertApproval.FieldName = "CertificationApproval";
            this.colCertApproval.Name = "colCertApproval";
            this.colCertApproval.Visible = true;
            this.colCertApproval.VisibleIndex = 7;
            this.colCertApproval.Width = 100;

            this.xdgLicenses.DataSource = this.bsLicenses;
            this.xdgLicenses.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgLicenses.Location = new System.Drawing.Point(0, 0);
            this.xdgLicenses.MainView = this.gvwLicenses;
            this.xdgLicenses.Name = "xdgLicenses";
            this.xdgLicenses.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupCertifs,
            this.lupAuthorisedBy
            });
            this.xdgLicenses.Size = new System.Drawing.Size(1025, 311);
            this.xdgLicenses.TabIndex = 27;
            this.xdgLicenses.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwLicenses});

            this.gvwLicenses.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwLicenses.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwLicenses.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(198)))), ((int)(((byte)(198)))), ((int)(((byte)(215)))));
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.Empty.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwLicenses.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwLicenses.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwLicenses.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(124)))), ((int)(((byte)(124)))), ((int)(((byte)(148)))));
            this.gvwLicenses.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(178)))), ((int)(((byte)(180)))), ((int)(((byte)(191)))));
            this.gvwLicenses.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwLicenses.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwLicenses.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwLicenses.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwLicenses.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvwLicenses.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.GroupRow.Options.UseFont = true;
            this.gvwLicenses.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwLicenses.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwLicenses.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwLicenses.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwLicenses.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwLicenses.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwLicenses.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwLicenses.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(218)))), ((int)(((byte)(219)))), ((int)(((byte)(226)))));
            this.gvwLicenses.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwLicenses.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvwLicenses.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(250)))), ((int)(((byte)(253)))));
            this.gvwLicenses.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(165)))), ((int)(((byte)(177)))));
            this.gvwLicenses.Appearance.Preview.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.Preview.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.Row.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.Row.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwLicenses.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(197)))), ((int)(((byte)(205)))));
            this.gvwLicenses.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwLicenses.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwLicenses.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwLicenses.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvwLicenses.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwLicenses.ColumnPanelRowHeight = 35;
            this.gvwLicenses.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID2,
            this.colCertifName,
            this.colGroupID,
            this.colTypeID,
            this.colCategoryID,
            this.colAssetID,
            this.colAssetTypeID,
            this.colEmployeeID,
            this.colDocID1,
            this.colAuthorisedBy,
            this.colCertificationDate,
            this.colExpiryDate,
            this.colCertificationApproval,
            this.colNotes,
            this.colId4,
            this.colUpdated,
            this.colUpdatedBy});
            this.gvwLicenses.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwLicenses.GridControl = this.xdgLicenses;
            this.gvwLicenses.Name = "gvwLicenses";
            this.gvwLicenses.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwLicenses.OptionsBehavior.Editable = false;
            this.gvwLicenses.OptionsView.ColumnAutoWidth = false;
            this.gvwLicenses.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwLicenses.OptionsView.EnableAppearanceOddRow = true;
            this.gvwLicenses.OptionsView.ShowFooter = true;

            this.colID2.FieldName = "ID";
            this.colID2.Name = "colID2";

            this.colCertifName.Caption = "Certification";
            this.colCertifName.FieldName = "CertifName";
            this.colCertifName.Name = "colCertifName";
            this.colCertifName.Visible = true;
            this.colCertifName.VisibleIndex = 0;

            this.colGroupID.Caption = "Group";
            this.colGroupID.FieldName = "GroupID";
            this.colGroupID.Name = "colGroupID";
            this.colGroupID.Visible = true;
            this.colGroupID.VisibleIndex = 1;

            this.colTypeID.FieldName = "TypeID";
            this.colTypeID.Name = "colTypeID";
            this.colTypeID.Visible = true;
            this.colTypeID.VisibleIndex = 2;

            this.colCategoryID.FieldName = "CategoryID";
            this.colCategoryID.Name = "colCategoryID";
            this.colCategoryID.Visible = true;
            this.colCategoryID.VisibleIndex = 3;

            this.colAssetID.FieldName = "AssetID";
            this.colAssetID.Name = "colAssetID";
            this.colAssetID.Visible = true;
            this.colAssetID.VisibleIndex = 4;

            this.colAssetTypeID.FieldName = "AssetTypeID";
            this.colAssetTypeID.Name = "colAssetTypeID";
            this.colAssetTypeID.Visible = true;
            this.colAssetTypeID.VisibleIndex = 5;

            this.colEmployeeID.FieldName = "EmployeeID";
            this.colEmployeeID.Name = "colEmployeeID";
            this.colEmployeeID.Visible = true;
            this.colEmployeeID.VisibleIndex = 6;

            this.colDocID1.FieldName = "DocID";
            this.colDocID1.Name = "colDocID1";
            this.colDocID1.Visible = true;
            this.colDocID1.VisibleIndex = 7;

            this.colAuthorisedBy.FieldName = "AuthorisedBy";
            this.colAuthorisedBy.Name = "colAuthorisedBy";
            this.colAuthorisedBy.Visible = true;
            this.colAuthorisedBy.VisibleIndex = 8;

            this.colCertificationDate.FieldName = "CertificationDate";
            this.colCertificationDate.Name = "colCertificationDate";
            this.colCertificationDate.Visible = true;
            this.colCertificationDate.VisibleIndex = 9;

            this.colExpiryDate.FieldName = "ExpiryDate";
            this.colExpiryDate.Name = "colExpiryDate";
            this.colExpiryDate.Visible = true;
            this.colExpiryDate.VisibleIndex = 10;

            this.colCertificationApproval.FieldName = "CertificationApproval";
            this.colCertificationApproval.Name = "colCertificationApproval";
            this.colCertificationApproval.Visible = true;
            this.colCertificationApproval.VisibleIndex = 11;

            this.colNotes.FieldName = "Notes";
            this.colNotes.Name = "colNotes";
            this.colNotes.Visible = true;
            this.colNotes.VisibleIndex = 12;

            this.colId4.FieldName = "Id";
            this.colId4.Name = "colId4";
            this.colId4.Visible = true;
            this.colId4.VisibleIndex = 13;

            this.colUpdated.FieldName = "Updated";
            this.colUpdated.Name = "colUpdated";
            this.colUpdated.Visible = true;
            this.colUpdated.VisibleIndex = 14;

            this.colUpdatedBy.FieldName = "UpdatedBy";
            this.colUpdatedBy.Name = "colUpdatedBy";
            this.colUpdatedBy.Visible = true;
            this.colUpdatedBy.VisibleIndex = 15;

            this.lupCertifs.AutoHeight = false;
            this.lupCertifs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertifs.DataSource = this.bsCertifications;
            this.lupCertifs.DisplayMember = "CertifName";
            this.lupCertifs.DropDownRows = 20;
            this.lupCertifs.Name = "lupCertifs";
            this.lupCertifs.NullText = "";
            this.lupCertifs.ValueMember = "ID";

            this.lupAuthorisedBy.AutoHeight = false;
            this.lupAuthorisedBy.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAuthorisedBy.DataSource = this.bsSupervisors;
            this.lupAuthorisedBy.DisplayMember = "AKA";
            this.lupAuthorisedBy.Name = "lupAuthorisedBy";
            this.lupAuthorisedBy.ValueMember = "ID";

            this.xtabTraining.Controls.Add(this.xdgTraining);
            this.xtabTraining.Name = "xtabTraining";
            this.xtabTraining.Size = new System.Drawing.Size(1025, 311);
            this.xtabTraining.Text = "Safety && Training";

            this.xdgTraining.DataSource = this.bsTraining;
            this.xdgTraining.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgTraining.Location = new System.Drawing.Point(0, 0);
            this.xdgTraining.MainView = this.gvwTraining;
            this.xdgTraining.Name = "xdgTraining";
            this.xdgTraining.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupSOPs
            });
            this.xdgTraining.Size = new System.Drawing.Size(1025, 311);
            this.xdgTraining.TabIndex = 3;
            this.xdgTraining.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTraining});

            this.bsTraining.DataSource = typeof(NorlaVio.BusinessEntities.Training);

            this.gvwTraining.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwTraining.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwTraining.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwTraining.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwTraining.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvwTraining.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwTraining.Appearance.Empty.Options.UseBackColor = true;
            this.gvwTraining.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvwTraining.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwTraining.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvwTraining.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwTraining.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(129)))), ((int)(((byte)(120)))), ((int)(((byte)(88)))));
            this.gvwTraining.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwTraining.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(136)))), ((int)(((byte)(91)))));
            this.gvwTraining.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwTraining.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwTraining.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvwTraining.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwTraining.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwTraining.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwTraining.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvwTraining.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwTraining.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwTraining.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwTraining.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvwTraining.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvwTraining.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(64)))), ((int)(((byte)(0)))));
            this.gvwTraining.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvwTraining.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTraining.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwTraining.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwTraining.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwTraining.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwTraining.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwTraining.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwTraining.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(196)))), ((int)(((byte)(172)))), ((int)(((byte)(134)))));
            this.gvwTraining.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(234)))), ((int)(((byte)(216)))));
            this.gvwTraining.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(169)))), ((int)(((byte)(107)))));
            this.gvwTraining.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwTraining.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(234)))), ((int)(((byte)(224)))), ((int)(((byte)(190)))));
            this.gvwTraining.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(252)))), ((int)(((byte)(237)))));
            this.gvwTraining.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwTraining.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(129)))), ((int)(((byte)(120)))), ((int)(((byte)(88)))));
            this.gvwTraining.Appearance.Preview.Options.UseBackColor = true;
            this.gvwTraining.Appearance.Preview.Options.UseFont = true;
            this.gvwTraining.Appearance.Preview.Options.UseForeColor = true;
            this.gvwTraining.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvwTraining.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwTraining.Appearance.Row.Options.UseBackColor = true;
            this.gvwTraining.Appearance.Row.Options.UseForeColor = true;
            this.gvwTraining.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvwTraining.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwTraining.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwTraining.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(159)))), ((int)(((byte)(114)))));
            this.gvwTraining.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwTraining.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwTraining.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwTraining.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(169)))), ((int)(((byte)(107)))));
            this.gvwTraining.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwTraining.ColumnPanelRowHeight = 35;
            this.gvwTraining.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colSOPID,
            this.colDateCommenced,
            this.colDateCompleted,
            this.colTrainingCode,
            this.colTrainingLevel,
            this.colAssessmentIssued,
            this.colAssessor,
            this.colDocID});
            this.gvwTraining.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwTraining.GridControl = this.xdgTraining;
            this.gvwTraining.GroupFormat = "[#image]{1} {2}";
            this.gvwTraining.Name = "gvwTraining";
            this.gvwTraining.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwTraining.OptionsBehavior.Editable = false;
            this.gvwTraining.OptionsView.ColumnAutoWidth = false;
            this.gvwTraining.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwTraining.OptionsView.EnableAppearanceOddRow = true;
            this.gvwTraining.OptionsView.ShowFooter = true;
            this.gvwTraining.DoubleClick += new System.EventHandler(this.gvwTraining_DoubleClick);

            this.colID.FieldName = "ID";
            this.colID.Name = "colID";

            this.colSOPID.Caption = "SOP";
            this.colSOPID.ColumnEdit = this.lupSOPs;
            this.colSOPID.FieldName = "SOPID";
            this.colSOPID.Name = "colSOPID";
            this.colSOPID.Visible = true;
            this.colSOPID.VisibleIndex = 0;
            this.colSOPID.Width = 256;

            this.lupSOPs.AutoHeight = false;
            this.lupSOPs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSOPs.DataSource = this.bsSOPs;
            this.lupSOPs.DisplayMember = "Title";
            this.lupSOPs.DropDownRows = 20;
            this.lupSOPs.Name = "lupSOPs";
            this.lupSOPs.NullText = "";
            this.lupSOPs.ValueMember = "ID";

            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);

            this.colDateCommenced.FieldName = "DateCommenced";
            this.colDateCommenced.Name = "colDateCommenced";
            this.colDateCommenced.Visible = true;
            this.colDateCommenced.VisibleIndex = 1;
            this.colDateCommenced.Width = 84;

            this.colDateCompleted.FieldName = "DateCompleted";
            this.colDateCompleted.Name = "colDateCompleted";
            this.colDateCompleted.Visible = true;
            this.colDateCompleted.VisibleIndex = 2;
            this.colDateCompleted.Width = 81;

            this.colTrainingCode.FieldName = "TrainingCode";
            this.colTrainingCode.Name = "colTrainingCode";
            this.colTrainingCode.Visible = true;
            this.colTrainingCode.VisibleIndex = 3;

            this.colTrainingLevel.FieldName = "TrainingLevel";
            this.colTrainingLevel.Name = "colTrainingLevel";
            this.colTrainingLevel.Visible = true;
            this.colTrainingLevel.VisibleIndex = 4;

            this.colAssessmentIssued.FieldName = "AssessmentIssued";
            this.colAssessmentIssued.Name = "colAssessmentIssued";
            this.colAssessmentIssued.Visible = true;
            this.colAssessmentIssued.VisibleIndex = 5;

            this.colAssessor.FieldName = "Assessor";
            this.colAssessor.Name = "colAssessor";
            this.colAssessor.Visible = true;
            this.colAssessor.VisibleIndex = 6;

            this.colDocID.Caption = "Document";
            this.colDocID.FieldName = "DocID";
            this.colDocID.Name = "colDocID";



            this.xtabTimesheets.Controls.Add(this.xdgTimesheets);
            this.xtabTimesheets.Name = "xtabTimesheets";
            this.xtabTimesheets.Size = new System.Drawing.Size(1025, 311);
            this.xtabTimesheets.Text = "Timesheets";

            this.xdgTimesheets.DataSource = this.bsTimesheets;
            this.xdgTimesheets.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgTimesheets.Location = new System.Drawing.Point(0, 0);
            this.xdgTimesheets.MainView = this.gvwTimesheets;
            this.xdgTimesheets.MenuManager = this.v;
            this.xdgTimesheets.Name = "xdgTimesheets";
            this.xdgTimesheets.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupJob,
            this.lupLocation,
            this.lupEquipment,
            this.lupMaterial,this.lupProjects});
            this.xdgTimesheets.Size = new System.Drawing.Size(1025, 311);
            this.xdgTimesheets.TabIndex = 0;
            this.xdgTimesheets.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTimesheets});

            bsTimesheets.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheet);

            this.gvwTimesheets.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwTimesheets.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(220)))), ((int)(((byte)(184)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwTimesheets.Appearance.Empty.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
            this.gvwTimesheets.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwTimesheets.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
            this.gvwTimesheets.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwTimesheets.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.EvenRow.Options.UseFont = true;
            this.gvwTimesheets.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(199)))), ((int)(((byte)(147)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(16)))), ((int)(((byte)(109)))), ((int)(((byte)(57)))));
            this.gvwTimesheets.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwTimesheets.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwTimesheets.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(32)))), ((int)(((byte)(135)))), ((int)(((byte)(100)))));
            this.gvwTimesheets.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwTimesheets.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(146)))), ((int)(((byte)(239)))), ((int)(((byte)(187)))));
            this.gvwTimesheets.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwTimesheets.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwTimesheets.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwTimesheets.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwTimesheets.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwTimesheets.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.gvwTimesheets.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwTimesheets.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
            this.gvwTimesheets.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
            this.gvwTimesheets.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseFont = true;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwTimesheets.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwTimesheets.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwTimesheets.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
            this.gvwTimesheets.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
            this.gvwTimesheets.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.gvwTimesheets.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwTimesheets.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.OddRow.Options.UseFont = true;
            this.gvwTimesheets.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(200)))));
            this.gvwTimesheets.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
            this.gvwTimesheets.Appearance.Preview.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.Preview.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.Row.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.Row.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwTimesheets.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(149)))), ((int)(((byte)(97)))));
            this.gvwTimesheets.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
            this.gvwTimesheets.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwTimesheets.ColumnPanelRowHeight = 35;
            this.gvwTimesheets.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colCardDate,
            this.colDescription,
            this.colJobID,
            this.colLocationID,
            this.colHoursWorked,
            this.colEquipmentID,
            this.colProject});
            this.gvwTimesheets.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwTimesheets.GridControl = this.xdgTimesheets;
            this.gvwTimesheets.GroupFormat = "[#image]{1} {2}";
            this.gvwTimesheets.Name = "gvwTimesheets";
            this.gvwTimesheets.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwTimesheets.OptionsBehavior.Editable = false;
            this.gvwTimesheets.OptionsView.ColumnAutoWidth = false;
            this.gvwTimesheets.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwTimesheets.OptionsView.EnableAppearanceOddRow = true;
            this.gvwTimesheets.OptionsView.ShowFooter = true;
            this.gvwTimesheets.DoubleClick += new System.EventHandler(this.gvwTimesheets_DoubleClick);

            this.colCardDate.Caption = "Date";
            this.colCardDate.FieldName = "FormDate";
            this.colCardDate.Name = "colCardDate";
            this.colCardDate.Visible = true;
            this.colCardDate.VisibleIndex = 0;
            this.colCardDate.Width = 77;

            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 1;
            this.colDescription.Width = 253;

            this.colJobID.Caption = "Job";
            this.colJobID.ColumnEdit = this.lupJob;
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 4;
            this.colJobID.Width = 58;

            this.lupJob.AutoHeight = false;
            this.lupJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJob.DataSource = this.bsJobs;
            this.lupJob.DisplayMember = "JobNum";
            this.lupJob.Name = "lupJob";
            this.lupJob.ValueMember = "ID";

            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);

            this.colLocationID.Caption = "Location";
            this.colLocationID.FieldName = "JobLocation";
            this.colLocationID.Name = "colLocationID";
            this.colLocationID.Visible = true;
            this.colLocationID.VisibleIndex = 5;
            this.colLocationID.Width = 97;

            this.colHoursWorked.Caption = "Hours Worked";
            this.colHoursWorked.FieldName = "HoursWorked";
            this.colHoursWorked.Name = "colHoursWorked";
            this.colHoursWorked.Visible = true;
            this.colHoursWorked.VisibleIndex = 2;
            this.colHoursWorked.Width = 77;

            this.colEquipmentID.Caption = "Equipment";
            this.colEquipmentID.ColumnEdit = this.lupEquipment;
            this.colEquipmentID.FieldName = "EquipmentUsedID";
            this.colEquipmentID.Name = "colEquipmentID";
            this.colEquipmentID.Visible = true;
            this.colEquipmentID.VisibleIndex = 6;
            this.colEquipmentID.Width = 124;

            this.lupEquipment.AutoHeight = false;
            this.lupEquipment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipment.DataSource = this.bsEquipment;
            this.lupEquipment.DisplayMember = "PlantID";
            this.lupEquipment.Name = "lupEquipment";
            this.lupEquipment.ValueMember = "ID";

            this.colProject.Caption = "Project";
            this.colProject.ColumnEdit = this.lupProjects;
            this.colProject.FieldName = "ProjectID";
            this.colProject.Name = "colProject";
            this.colProject.Visible = true;
            this.colProject.VisibleIndex = 3;

            this.lupProjects.AutoHeight = false;
            this.lupProjects.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProjects.DataSource = this.bsProjects;
            this.lupProjects.DisplayMember = "Description";
            this.lupProjects.DropDownRows = 20;
            this.lupProjects.Name = "lupProjects";
            this.lupProjects.NullText = "";
            this.lupProjects.ValueMember = "ID";

            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);

            this.lupLocation.AutoHeight = false;
            this.lupLocation.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupLocation.DisplayMember = "Name";
            this.lupLocation.Name = "lupLocation";
            this.lupLocation.ValueMember = "ID";

            this.lupMaterial.AutoHeight = false;
            this.lupMaterial.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupMaterial.DisplayMember = "Description";
            this.lupMaterial.Name = "lupMaterial";
            this.lupMaterial.ValueMember = "ID";



            this.xtabIncidents.Controls.Add(this.xdgIncidents);
            this.xtabIncidents.Name = "xtabIncidents";
            this.xtabIncidents.Size = new System.Drawing.Size(1025, 311);
            this.xtabIncidents.Text = "Incidents";

            this.xdgIncidents.DataSource = this.bsIncidents;
            this.xdgIncidents.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgIncidents.Location = new System.Drawing.Point(0, 0);
            this.xdgIncidents.MainView = this.gvwIncidents;
            this.xdgIncidents.MenuManager = this.v;
            this.xdgIncidents.Name = "xdgIncidents";
            this.xdgIncidents.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupJobs,
            this.lupProjs,
            this.lupDocuments,
            this.lupDocCats,
            this.lupIncidentPeople,
            this.lupIncidentType,
            this.lupIncidentStatus,
            this.lupIncidentCategory,
            this.lupShift,
            this.lupCustomer,
            this.lupAsset,
            this.lupDepartment,
            this.luplocations,
            this.lupCrew,
            this.lupInjuryResponse,
            this.lupInjuryType});
            this.xdgIncidents.Size = new System.Drawing.Size(1025, 311);
            this.xdgIncidents.TabIndex = 1;
            this.xdgIncidents.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwIncidents});

            bsIncidents.DataSource = typeof(NorlaVio.BusinessEntities.Incident);


            this.gvwIncidents.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwIncidents.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwIncidents.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwIncidents.ColumnPanelRowHeight = 35;
            this.gvwIncidents.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID5,
            this.colIncidentNum,
            this.colIncidentTitle,
            this.colIncidentType,
            this.colIncidentDateTime,
            this.colIncidentLocation,
            this.colIncidentStatus,
            this.colIncidentCategory,
            this.colPersonReportingIncident,
            this.colSupervisor,
            this.colIncidentReviewed,
            this.colShift,
            this.colClientID,
            this.colAssetID1,
            this.colDepartmentID,
            this.colLocationID1,
            this.colCrewID1,
            this.colInjuryDescription,
            this.colInjuryType,
            this.colInjuryResponse,
            this.colInjuryNature,
            this.colBodyLocation,
            this.colReportedTo,
            this.colWitness,
            this.colOtherWitness,
            this.colDrugTest,
            this.colDrugTestResult,
            this.colAlcoholTest,
            this.colAlcoholTestResult,
            this.colFollowUpRequired});
            this.gvwIncidents.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwIncidents.GridControl = this.xdgIncidents;
            this.gvwIncidents.Name = "gvwIncidents";
            this.gvwIncidents.OptionsBehavior.Editable = false;
            this.gvwIncidents.OptionsView.ColumnAutoWidth = false;
            this.gvwIncidents.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwIncidents.OptionsView.EnableAppearanceOddRow = true;
            this.gvwIncidents.DoubleClick += new System.EventHandler(this.gvwIncidents_DoubleClick);

            this.colID5.FieldName = "ID";
            this.colID5.Name = "colID5";

            this.colIncidentNum.FieldName = "IncidentNum";
            this.colIncidentNum.Name = "colIncidentNum";
            this.colIncidentNum.Visible = true;
            this.colIncidentNum.VisibleIndex = 1;
            this.colIncidentNum.Width = 51;

            this.colIncidentTitle.FieldName = "IncidentTitle";
            this.colIncidentTitle.Name = "colIncidentTitle";
        }
    }
}
