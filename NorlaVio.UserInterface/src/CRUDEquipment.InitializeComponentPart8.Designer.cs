namespace NorlaVio.UserInterface
{
    partial class CRUDEquipment
    {
        private void InitializeComponentPart8()
        {
            this.lupShift.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupShift.DisplayMember = "ShiftName";
            this.lupShift.Name = "lupShift";
            this.lupShift.NullText = "";
            this.lupShift.ValueMember = "ID";
            this.lupTypes.AutoHeight = false;
            this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTypes.DataSource = this.bsEquipmentTypes;
            this.lupTypes.DisplayMember = "Description";
            this.lupTypes.Name = "lupTypes";
            this.lupTypes.NullText = "";
            this.lupTypes.ValueMember = "ID";
            // 
            // xtabCertifications
            // 
            this.xtabCertifications.Controls.Add(this.xdgCertifs);
            this.xtabCertifications.Name = "xtabCertifications";
            this.xtabCertifications.Size = new System.Drawing.Size(976, 327);
            this.xtabCertifications.Text = "Certifications";
            // 
            // xdgCertifs
            // 
            this.xdgCertifs.DataSource = this.bsCertifications;
            this.xdgCertifs.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgCertifs.Location = new System.Drawing.Point(0, 0);
            this.xdgCertifs.MainView = this.gvwCertifications;
            this.xdgCertifs.MenuManager = this.barManager;
            this.xdgCertifs.Name = "xdgCertifs";
            this.xdgCertifs.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEquips,
            this.lupCertifs,
            this.lupCertGroups,
            this.lupCertTypes,
            this.lupCertCat,
            this.lupCertEmps});
            this.xdgCertifs.Size = new System.Drawing.Size(976, 327);
            this.xdgCertifs.TabIndex = 0;
            this.xdgCertifs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwCertifications});
            // 
            // bsCertifications
            // 
            this.bsCertifications.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            // 
            // gvwCertifications
            // 
            this.gvwCertifications.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwCertifications.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwCertifications.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(198)))), ((int)(((byte)(198)))), ((int)(((byte)(215)))));
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.Empty.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwCertifications.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwCertifications.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwCertifications.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(124)))), ((int)(((byte)(124)))), ((int)(((byte)(148)))));
            this.gvwCertifications.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(178)))), ((int)(((byte)(180)))), ((int)(((byte)(191)))));
            this.gvwCertifications.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwCertifications.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwCertifications.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwCertifications.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvwCertifications.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvwCertifications.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.GroupRow.Options.UseFont = true;
            this.gvwCertifications.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvwCertifications.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvwCertifications.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwCertifications.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwCertifications.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwCertifications.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwCertifications.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwCertifications.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(218)))), ((int)(((byte)(219)))), ((int)(((byte)(226)))));
            this.gvwCertifications.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvwCertifications.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvwCertifications.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(250)))), ((int)(((byte)(253)))));
            this.gvwCertifications.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(165)))), ((int)(((byte)(177)))));
            this.gvwCertifications.Appearance.Preview.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.Preview.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.Row.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.Row.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwCertifications.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(197)))), ((int)(((byte)(205)))));
            this.gvwCertifications.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCertifications.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwCertifications.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwCertifications.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvwCertifications.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwCertifications.ColumnPanelRowHeight = 40;
            this.gvwCertifications.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID8,
            this.colCertifName,
            this.colGroupID,
            this.colTypeID,
            this.colCategoryID,
            this.colAssetID,
            this.colAuthorisedBy,
            this.colCertificationDate,
            this.colExpiryDate,
            this.colCertificationApproval});
            this.gvwCertifications.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwCertifications.GridControl = this.xdgCertifs;
            this.gvwCertifications.Name = "gvwCertifications";
            this.gvwCertifications.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwCertifications.OptionsBehavior.Editable = false;
            this.gvwCertifications.OptionsView.ColumnAutoWidth = false;
            this.gvwCertifications.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwCertifications.OptionsView.EnableAppearanceOddRow = true;
            this.gvwCertifications.OptionsView.ShowFooter = true;
            this.gvwCertifications.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colExpiryDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwCertifications.DoubleClick += new System.EventHandler(this.gvwCertifications_DoubleClick);
            // 
            // colID8
            // 
            this.colID8.FieldName = "ID";
            this.colID8.Name = "colID8";
            // 
            // colCertifName
            // 
            this.colCertifName.Caption = "Description";
            this.colCertifName.FieldName = "CertifName";
            this.colCertifName.Name = "colCertifName";
            this.colCertifName.Visible = true;
            this.colCertifName.VisibleIndex = 0;
            this.colCertifName.Width = 224;
            // 
            // colGroupID
            // 
            this.colGroupID.Caption = "Group";
            this.colGroupID.ColumnEdit = this.lupCertGroups;
            this.colGroupID.FieldName = "GroupID";
            this.colGroupID.Name = "colGroupID";
            this.colGroupID.Visible = true;
            this.colGroupID.VisibleIndex = 5;
            // 
            // // lupCertGroups
            // 
            this.lupCertGroups.AutoHeight = false;
            this.lupCertGroups.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertGroups.DataSource = this.bsCertGroups;
            this.lupCertGroups.DisplayMember = "Description";
            this.lupCertGroups.Name = "lupCertGroups";
            this.lupCertGroups.NullText = "";
            this.lupCertGroups.ValueMember = "ID";
            // 
            // bsCertGroups
            // 
            this.bsCertGroups.DataSource = typeof(NorlaVio.BusinessEntities.CertificationGroup);
            // 
            // colTypeID
            // 
            this.colTypeID.Caption = "Type";
            this.colTypeID.ColumnEdit = this.lupCertTypes;
            this.colTypeID.FieldName = "TypeID";
            this.colTypeID.Name = "colTypeID";
            this.colTypeID.Visible = true;
            this.colTypeID.VisibleIndex = 4;
            // 
            // // lupCertTypes
            // 
            this.lupCertTypes.AutoHeight = false;
            this.lupCertTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertTypes.DataSource = this.bsCertTypes;
            this.lupCertTypes.DisplayMember = "Description";
            this.lupCertTypes.Name = "lupCertTypes";
            this.lupCertTypes.NullText = "";
            this.lupCertTypes.ValueMember = "ID";
            // 
            // bsCertTypes
            // 
            this.bsCertTypes.DataSource = typeof(NorlaVio.BusinessEntities.CertificationType);
            // 
            // colCategoryID
            // 
            this.colCategoryID.Caption = "Category";
            this.colCategoryID.ColumnEdit = this.lupCertCat;
            this.colCategoryID.FieldName = "CategoryID";
            this.colCategoryID.Name = "colCategoryID";
            this.colCategoryID.Visible = true;
            this.colCategoryID.VisibleIndex = 3;
            this.colCategoryID.Width = 151;
            // 
            // // lupCertCat
            // 
            this.lupCertCat.AutoHeight = false;
            this.lupCertCat.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertCat.DataSource = this.bsCertCats;
            this.lupCertCat.DisplayMember = "Description";
            this.lupCertCat.Name = "lupCertCat";
            this.lupCertCat.NullText = "";
            this.lupCertCat.ValueMember = "ID";
            // 
            // bsCertCats
            // 
            this.bsCertCats.DataSource = typeof(NorlaVio.BusinessEntities.CertificationCategory);
            // 
            // colAssetID
            // 
            this.colAssetID.FieldName = "AssetID";
            this.colAssetID.Name = "colAssetID";
            // 
            // colAuthorisedBy
            // 
            this.colAuthorisedBy.ColumnEdit = this.lupCertEmps;
            this.colAuthorisedBy.FieldName = "AuthorisedBy";
            this.colAuthorisedBy.Name = "colAuthorisedBy";
            this.colAuthorisedBy.Visible = true;
            this.colAuthorisedBy.VisibleIndex = 6;
            this.colAuthorisedBy.Width = 121;
            // 
            // // lupCertEmps
            // 
            this.lupCertEmps.AutoHeight = false;
            this.lupCertEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertEmps.DataSource = this.bsEmployees;
            this.lupCertEmps.DisplayMember = "AKA";
            this.lupCertEmps.Name = "lupCertEmps";
            this.lupCertEmps.NullText = "";
            this.lupCertEmps.ValueMember = "ID";
            // 
            // colCertificationDate
            // 
            this.colCertificationDate.FieldName = "CertificationDate";
            this.colCertificationDate.Name = "colCertificationDate";
            this.colCertificationDate.Visible = true;
            this.colCertificationDate.VisibleIndex = 2;
            // 
            // colExpiryDate
            // 
            this.colExpiryDate.FieldName = "ExpiryDate";
            this.colExpiryDate.Name = "colExpiryDate";
            this.colExpiryDate.Visible = true;
            this.colExpiryDate.VisibleIndex = 1;
            // 
            // colCertificationApproval
            // 
            this.colCertificationApproval.FieldName = "CertificationApproval";
            this.colCertificationApproval.Name = "colCertificationApproval";
            this.colCertificationApproval.Visible = true;
            this.colCertificationApproval.VisibleIndex = 7;
            this.colCertificationApproval.Width = 122;
            // 
            // // lupEquips
            // 
            this.lupEquips.AutoHeight = false;
            this.lupEquips.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquips.Name = "lupEquips";
            // 
            // // lupCertifs
            // 
            this.lupCertifs.AutoHeight = false;
            this.lupCertifs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertifs.DisplayMember = "CertifName";
            this.lupCertifs.DropDownRows = 20;
            this.lupCertifs.Name = "lupCertifs";
            this.lupCertifs.NullText = "";
            this.lupCertifs.ValueMember = "ID";
            // 
            // xtabServicing
            // 
            this.xtabServicing.Controls.Add(this.xdgService);
            this.xtabServicing.Name = "xtabServicing";
            this.xtabServicing.Size = new System.Drawing.Size(976, 327);
            this.xtabServicing.Text = "Servicing";
            // 
            // xdgService
            // 
            this.xdgService.DataSource = this.bsServices;
            this.xdgService.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgService.Location = new System.Drawing.Point(0, 0);
            this.xdgService.MainView = this.gvwService;
            this.xdgService.MenuManager = this.barManager;
            this.xdgService.Name = "xdgService";
            this.xdgService.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit9,
            this.repositoryItemLookUpEdit10,
            this.repositoryItemLookUpEdit11,
            this.repositoryItemLookUpEdit12,
            this.repositoryItemLookUpEdit13,
            this.repositoryItemLookUpEdit14,
            this.repositoryItemLookUpEdit6,
            this.repositoryItemLookUpEdit7,
            this.repositoryItemLookUpEdit5,
            this.repositoryItemLookUpEdit8});
            this.xdgService.Size = new System.Drawing.Size(976, 327);
            this.xdgService.TabIndex = 1;
            this.xdgService.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwService});
            // 
            // bsServices
            // 
            this.bsServices.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentService);
            // 
            // gvwService
            // 
            this.gvwService.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(214)))), ((int)(((byte)(211)))), ((int)(((byte)(185)))));
            this.gvwService.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwService.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwService.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwService.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwService.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(214)))), ((int)(((byte)(211)))), ((int)(((byte)(185)))));
            this.gvwService.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(222)))), ((int)(((byte)(203)))));
            this.gvwService.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(214)))), ((int)(((byte)(211)))), ((int)(((byte)(185)))));
            this.gvwService.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwService.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwService.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwService.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwService.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(214)))), ((int)(((byte)(211)))), ((int)(((byte)(185)))));
            this.gvwService.Appearance.Empty.Options.UseBackColor = true;
            this.gvwService.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwService.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwService.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwService.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwService.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwService.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(156)))), ((int)(((byte)(90)))), ((int)(((byte)(90)))));
            this.gvwService.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwService.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwService.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwService.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwService.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwService.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(66)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.gvwService.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwService.Appearance.FilterPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(225)))), ((int)(((byte)(224)))), ((int)(((byte)(210)))));
            this.gvwService.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwService.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwService.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwService.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(67)))), ((int)(((byte)(27)))));
            this.gvwService.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwService.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(225)))), ((int)(((byte)(224)))), ((int)(((byte)(210)))));
            this.gvwService.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Maroon;
            this.gvwService.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwService.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwService.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(141)))), ((int)(((byte)(137)))), ((int)(((byte)(97)))));
            this.gvwService.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(191)))), ((int)(((byte)(187)))), ((int)(((byte)(147)))));
            this.gvwService.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwService.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwService.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwService.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwService.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwService.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwService.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwService.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwService.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwService.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(204)))), ((int)(((byte)(201)))), ((int)(((byte)(175)))));
            this.gvwService.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(204)))), ((int)(((byte)(201)))), ((int)(((byte)(175)))));
            this.gvwService.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwService.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwService.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwService.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(66)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.gvwService.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwService.Appearance.GroupPanel.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold);
            this.gvwService.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(225)))), ((int)(((byte)(224)))), ((int)(((byte)(210)))));
            this.gvwService.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwService.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwService.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwService.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(141)))), ((int)(((byte)(137)))), ((int)(((byte)(97)))));
            this.gvwService.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(225)))), ((int)(((byte)(224)))), ((int)(((byte)(210)))));
            this.gvwService.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwService.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwService.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.gvwService.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwService.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwService.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwService.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwService.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwService.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwService.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwService.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwService.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwService.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwService.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwService.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwService.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(225)))), ((int)(((byte)(224)))), ((int)(((byte)(210)))));
            this.gvwService.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwService.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwService.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwService.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwService.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(254)))), ((int)(((byte)(251)))), ((int)(((byte)(225)))));
            this.gvwService.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwService.Appearance.Preview.ForeColor = System.Drawing.Color.Maroon;
            this.gvwService.Appearance.Preview.Options.UseBackColor = true;
            this.gvwService.Appearance.Preview.Options.UseForeColor = true;
            this.gvwService.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwService.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwService.Appearance.Row.Options.UseBackColor = true;
            this.gvwService.Appearance.Row.Options.UseForeColor = true;
            this.gvwService.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwService.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(214)))), ((int)(((byte)(211)))), ((int)(((byte)(185)))));
            this.gvwService.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwService.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(151)))), ((int)(((byte)(147)))), ((int)(((byte)(107)))));
            this.gvwService.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwService.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwService.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwService.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(191)))), ((int)(((byte)(165)))));
            this.gvwService.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwService.ColumnPanelRowHeight = 40;
            this.gvwService.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID4,
            this.colServiceType,
            this.colServiceName,
            this.colServiceHours,
            this.colServiceKilometres,
            this.colServiceDetails,
            this.colPartsRequired});
            this.gvwService.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwService.GridControl = this.xdgService;
            this.gvwService.GroupFormat = "[#image]{1} {2}";
            this.gvwService.Name = "gvwService";
            this.gvwService.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwService.OptionsBehavior.Editable = false;
            this.gvwService.OptionsView.ColumnAutoWidth = false;
            this.gvwService.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwService.OptionsView.EnableAppearanceOddRow = true;
            this.gvwService.OptionsView.ShowFooter = true;
            this.gvwService.DoubleClick += new System.EventHandler(this.gvwService_DoubleClick);
            // 
            // colID4
            // 
            this.colID4.FieldName = "ID";
            this.colID4.Name = "colID4";
            // 
            // colServiceType
            // 
            this.colServiceType.FieldName = "ServiceType";
            this.colServiceType.Name = "colServiceType";
            this.colServiceType.Visible = true;
            this.colServiceType.VisibleIndex = 5;
            // 
            // colServiceName
            // 
            this.colServiceName.FieldName = "ServiceName";
            this.colServiceName.Name = "colServiceName";
            this.colServiceName.Visible = true;
            this.colServiceName.VisibleIndex = 1;
            this.colServiceName.Width = 218;
            // 
            // colServiceHours
            // 
            this.colServiceHours.FieldName = "ServiceHours";
            this.colServiceHours.Name = "colServiceHours";
            this.colServiceHours.Visible = true;
            this.colServiceHours.VisibleIndex = 2;
            // 
            // colServiceKilometres
            // 
            this.colServiceKilometres.FieldName = "ServiceKilometres";
            this.colServiceKilometres.Name = "colServiceKilometres";
            this.colServiceKilometres.Visible = true;
            this.colServiceKilometres.VisibleIndex = 3;
            // 
            // colServiceDetails
            // 
            this.colServiceDetails.FieldName = "ServiceDetails";
            this.colServiceDetails.Name = "colServiceDetails";
            this.colServiceDetails.Visible = true;
            this.colServiceDetails.VisibleIndex = 4;
            this.colServiceDetails.Width = 227;
            // 
            // colPartsRequired
            // 
            this.colPartsRequired.FieldName = "PartsRequired";
            this.colPartsRequired.Name = "colPartsRequired";
            this.colPartsRequired.Visible = true;
            this.colPartsRequired.VisibleIndex = 0;
            // 
            // // repositoryItemLookUpEdit9
            // 
            this.repositoryItemLookUpEdit9.AutoHeight = false;
            this.repositoryItemLookUpEdit9.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit9.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit9.DisplayMember = "Name";
            this.repositoryItemLookUpEdit9.Name = "repositoryItemLookUpEdit9";
            this.repositoryItemLookUpEdit9.NullText = "";
            this.repositoryItemLookUpEdit9.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit10
            // 
            this.repositoryItemLookUpEdit10.AutoHeight = false;
            this.repositoryItemLookUpEdit10.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit10.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit10.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit10.DropDownRows = 20;
            this.repositoryItemLookUpEdit10.Name = "repositoryItemLookUpEdit10";
            this.repositoryItemLookUpEdit10.NullText = "";
            this.repositoryItemLookUpEdit10.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit11
            // 
            this.repositoryItemLookUpEdit11.AutoHeight = false;
            this.repositoryItemLookUpEdit11.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit11.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit11.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit11.Name = "repositoryItemLookUpEdit11";
            this.repositoryItemLookUpEdit11.NullText = "";
            this.repositoryItemLookUpEdit11.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit12
            // 
            this.repositoryItemLookUpEdit12.AutoHeight = false;
            this.repositoryItemLookUpEdit12.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit12.DisplayMember = "Name";
            this.repositoryItemLookUpEdit12.Name = "repositoryItemLookUpEdit12";
            this.repositoryItemLookUpEdit12.NullText = "";
            this.repositoryItemLookUpEdit12.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit13
            // 
            this.repositoryItemLookUpEdit13.AutoHeight = false;
            this.repositoryItemLookUpEdit13.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit13.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit13.Name = "repositoryItemLookUpEdit13";
            this.repositoryItemLookUpEdit13.NullText = "";
            this.repositoryItemLookUpEdit13.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit14
            // 
            this.repositoryItemLookUpEdit14.AutoHeight = false;
            this.repositoryItemLookUpEdit14.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit14.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit14.DisplayMember = "Description";
            this.repositoryItemLookUpEdit14.Name = "repositoryItemLookUpEdit14";
            this.repositoryItemLookUpEdit14.NullText = "";
            this.repositoryItemLookUpEdit14.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit6
            // 
            this.repositoryItemLookUpEdit6.AutoHeight = false;
            this.repositoryItemLookUpEdit6.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit6.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit6.DisplayMember = "Description";
            this.repositoryItemLookUpEdit6.Name = "repositoryItemLookUpEdit6";
            this.repositoryItemLookUpEdit6.NullText = "";
            this.repositoryItemLookUpEdit6.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit7
            // 
            this.repositoryItemLookUpEdit7.AutoHeight = false;
            this.repositoryItemLookUpEdit7.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit7.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit7.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit7.DropDownRows = 15;
            this.repositoryItemLookUpEdit7.Name = "repositoryItemLookUpEdit7";
            this.repositoryItemLookUpEdit7.NullText = "";
            this.repositoryItemLookUpEdit7.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit5
            // 
            this.repositoryItemLookUpEdit5.AutoHeight = false;
            this.repositoryItemLookUpEdit5.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit5.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit5.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit5.DropDownRows = 20;
            this.repositoryItemLookUpEdit5.Name = "repositoryItemLookUpEdit5";
            this.repositoryItemLookUpEdit5.NullText = "";
            this.repositoryItemLookUpEdit5.ValueMember = "ID";
            // 
            // // repositoryItemLookUpEdit8
            // 
            this.repositoryItemLookUpEdit8.AutoHeight = false;
            this.repositoryItemLookUpEdit8.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit8.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit8.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit8.DropDownRows = 20;
            this.repositoryItemLookUpEdit8.Name = "repositoryItemLookUpEdit8";
            this.repositoryItemLookUpEdit8.NullText = "";
            this.repositoryItemLookUpEdit8.ValueMember = "ID";
            // 
            // xtabParts
            // 
            this.xtabParts.Controls.Add(this.xdgParts);
            this.xtabParts.Name = "xtabParts";
            this.xtabParts.Size = new System.Drawing.Size(976, 327);
            this.xtabParts.Text = "Parts Used";
            // 
            // xdgParts
            // 
            this.xdgParts.DataSource = this.bsParts;
            this.xdgParts.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgParts.Location = new System.Drawing.Point(0, 0);
            this.xdgParts.MainView = this.gvwParts;
            this.xdgParts.MenuManager = this.barManager;
            this.xdgParts.Name = "xdgParts";
            this.xdgParts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit18,
            this.repositoryItemLookUpEdit19,
            this.repositoryItemLookUpEdit20,
            this.repositoryItemLookUpEdit21,
            this.repositoryItemLookUpEdit22,
            this.repositoryItemLookUpEdit23,
            this.repositoryItemLookUpEdit15,
            this.repositoryItemLookUpEdit16,
            this.repositoryItemLookUpEdit24,
            this.repositoryItemLookUpEdit17});
            this.xdgParts.Size = new System.Drawing.Size(976, 327);
            this.xdgParts.TabIndex = 2;
            this.xdgParts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwParts});
            // 
            // bsParts
            // 
            this.bsParts.DataSource = typeof(NorlaVio.BusinessEntities.Part);
            // 
            // gvwParts
            // 
            this.gvwParts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwParts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.Empty.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.FilterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.GroupButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwParts.Appearance.GroupPanel.Options.UseBackColor = true;
        }
    }
}
