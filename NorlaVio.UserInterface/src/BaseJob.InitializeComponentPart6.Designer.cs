namespace NorlaVio.UserInterface
{
    partial class BaseJob
    {
        private void InitializeComponentPart6()
        {
            DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition4 = new DevExpress.XtraGrid.StyleFormatCondition();
            this.gvwJobDocs.ColumnPanelRowHeight = 35;
            this.gvwJobDocs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID5,
            this.colDateIn,
            this.colChangeDate,
            this.colFileType,
            this.colDocTitle,
            this.colDocType,
            this.colDocCategory,
            this.colDocGroup,
            this.colEquipTypeID,
            this.colEmployeeID,
            this.colPurchaseOrderID,
            this.colRFIDTag});
            this.gvwJobDocs.CustomizationFormBounds = new System.Drawing.Rectangle(1384, 550, 216, 283);
            this.gvwJobDocs.GridControl = this.xdgJobDocs;
            this.gvwJobDocs.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvwJobDocs.Name = "gvwJobDocs";
            this.gvwJobDocs.OptionsBehavior.Editable = false;
            this.gvwJobDocs.OptionsView.ColumnAutoWidth = false;
            this.gvwJobDocs.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwJobDocs.OptionsView.EnableAppearanceOddRow = true;
            this.gvwJobDocs.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colDocTitle, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gvwJobDocs.DoubleClick += new System.EventHandler(this.gvwJobDocs_DoubleClick);
            // 
            // colID5
            // 
            this.colID5.FieldName = "ID";
            this.colID5.Name = "colID5";
            // 
            // colDateIn
            // 
            this.colDateIn.FieldName = "DateIn";
            this.colDateIn.Name = "colDateIn";
            this.colDateIn.Visible = true;
            this.colDateIn.VisibleIndex = 0;
            // 
            // colChangeDate
            // 
            this.colChangeDate.FieldName = "ChangeDate";
            this.colChangeDate.Name = "colChangeDate";
            this.colChangeDate.Visible = true;
            this.colChangeDate.VisibleIndex = 2;
            // 
            // colFileType
            // 
            this.colFileType.FieldName = "FileType";
            this.colFileType.Name = "colFileType";
            this.colFileType.Visible = true;
            this.colFileType.VisibleIndex = 3;
            // 
            // colDocTitle
            // 
            this.colDocTitle.FieldName = "DocTitle";
            this.colDocTitle.Name = "colDocTitle";
            this.colDocTitle.Visible = true;
            this.colDocTitle.VisibleIndex = 1;
            this.colDocTitle.Width = 236;
            // 
            // colDocType
            // 
            this.colDocType.ColumnEdit = this.lupDocType;
            this.colDocType.FieldName = "DocType";
            this.colDocType.Name = "colDocType";
            this.colDocType.Visible = true;
            this.colDocType.VisibleIndex = 4;
            this.colDocType.Width = 100;
            // 
            // lupDocType
            // 
            this.lupDocType.AutoHeight = false;
            this.lupDocType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocType.DataSource = this.bsDocType;
            this.lupDocType.DisplayMember = "Description";
            this.lupDocType.DropDownRows = 20;
            this.lupDocType.Name = "lupDocType";
            this.lupDocType.NullText = "";
            this.lupDocType.ValueMember = "ID";
            // 
            // bsDocType
            // 
            this.bsDocType.DataSource = typeof(NorlaVio.BusinessEntities.DocType);
            // 
            // colDocCategory
            // 
            this.colDocCategory.ColumnEdit = this.lupDocCategory;
            this.colDocCategory.FieldName = "DocCategory";
            this.colDocCategory.Name = "colDocCategory";
            this.colDocCategory.Visible = true;
            this.colDocCategory.VisibleIndex = 5;
            this.colDocCategory.Width = 91;
            // 
            // lupDocCategory
            // 
            this.lupDocCategory.AutoHeight = false;
            this.lupDocCategory.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocCategory.DataSource = this.bsDocCategory;
            this.lupDocCategory.DisplayMember = "Description";
            this.lupDocCategory.DropDownRows = 20;
            this.lupDocCategory.Name = "lupDocCategory";
            this.lupDocCategory.NullText = "";
            this.lupDocCategory.ValueMember = "ID";
            // 
            // bsDocCategory
            // 
            this.bsDocCategory.DataSource = typeof(NorlaVio.BusinessEntities.DocCategory);
            // 
            // colDocGroup
            // 
            this.colDocGroup.ColumnEdit = this.lupDocGroup;
            this.colDocGroup.FieldName = "DocGroup";
            this.colDocGroup.Name = "colDocGroup";
            this.colDocGroup.Visible = true;
            this.colDocGroup.VisibleIndex = 6;
            this.colDocGroup.Width = 79;
            // 
            // lupDocGroup
            // 
            this.lupDocGroup.AutoHeight = false;
            this.lupDocGroup.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocGroup.DataSource = this.bsDocGroup;
            this.lupDocGroup.DisplayMember = "Description";
            this.lupDocGroup.Name = "lupDocGroup";
            this.lupDocGroup.NullText = "";
            this.lupDocGroup.ValueMember = "ID";
            // 
            // bsDocGroup
            // 
            this.bsDocGroup.DataSource = typeof(NorlaVio.BusinessEntities.DocGroup);
            // 
            // colEquipTypeID
            // 
            this.colEquipTypeID.Caption = "Asset Type";
            this.colEquipTypeID.ColumnEdit = this.lupEquipTypes;
            this.colEquipTypeID.FieldName = "EquipTypeID";
            this.colEquipTypeID.Name = "colEquipTypeID";
            this.colEquipTypeID.Visible = true;
            this.colEquipTypeID.VisibleIndex = 7;
            this.colEquipTypeID.Width = 118;
            // 
            // lupEquipTypes
            // 
            this.lupEquipTypes.AutoHeight = false;
            this.lupEquipTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipTypes.DataSource = this.bsAssetTypes;
            this.lupEquipTypes.DisplayMember = "Description";
            this.lupEquipTypes.DropDownRows = 20;
            this.lupEquipTypes.Name = "lupEquipTypes";
            this.lupEquipTypes.NullText = "";
            this.lupEquipTypes.ValueMember = "ID";
            // 
            // bsAssetTypes
            // 
            this.bsAssetTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // colEmployeeID
            // 
            this.colEmployeeID.Caption = "Person";
            this.colEmployeeID.ColumnEdit = this.lupDocEmps;
            this.colEmployeeID.FieldName = "EmployeeID";
            this.colEmployeeID.Name = "colEmployeeID";
            this.colEmployeeID.Visible = true;
            this.colEmployeeID.VisibleIndex = 8;
            this.colEmployeeID.Width = 133;
            // 
            // lupDocEmps
            // 
            this.lupDocEmps.AutoHeight = false;
            this.lupDocEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocEmps.DataSource = this.bsEmployees;
            this.lupDocEmps.DisplayMember = "AKA";
            this.lupDocEmps.Name = "lupDocEmps";
            this.lupDocEmps.NullText = "";
            this.lupDocEmps.ValueMember = "ID";
            // 
            // colPurchaseOrderID
            // 
            this.colPurchaseOrderID.Caption = "Purchase Order";
            this.colPurchaseOrderID.ColumnEdit = this.lupDocPO;
            this.colPurchaseOrderID.FieldName = "PurchaseOrderID";
            this.colPurchaseOrderID.Name = "colPurchaseOrderID";
            this.colPurchaseOrderID.Visible = true;
            this.colPurchaseOrderID.VisibleIndex = 9;
            // 
            // lupDocPO
            // 
            this.lupDocPO.AutoHeight = false;
            this.lupDocPO.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocPO.DataSource = this.bsPurchaseOrders;
            this.lupDocPO.DisplayMember = "PONumber";
            this.lupDocPO.Name = "lupDocPO";
            this.lupDocPO.NullText = "";
            this.lupDocPO.ValueMember = "ID";
            // 
            // colRFIDTag
            // 
            this.colRFIDTag.FieldName = "RFIDTag";
            this.colRFIDTag.Name = "colRFIDTag";
            this.colRFIDTag.Visible = true;
            this.colRFIDTag.VisibleIndex = 10;
            // 
            // xTabPics
            // 
            this.xTabPics.Controls.Add(this.btnDeletePic);
            this.xTabPics.Controls.Add(this.btnAddPic);
            this.xTabPics.Controls.Add(this.xdgJobPics);
            this.xTabPics.Name = "xTabPics";
            this.xTabPics.Size = new System.Drawing.Size(1154, 303);
            this.xTabPics.Text = "Pics";
            // 
            // btnDeletePic
            // 
            this.btnDeletePic.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.btnDeletePic.Appearance.BackColor2 = System.Drawing.Color.DodgerBlue;
            this.btnDeletePic.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnDeletePic.Appearance.Options.UseBackColor = true;
            this.btnDeletePic.Location = new System.Drawing.Point(902, 104);
            this.btnDeletePic.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.btnDeletePic.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnDeletePic.Name = "btnDeletePic";
            this.btnDeletePic.Size = new System.Drawing.Size(75, 35);
            this.btnDeletePic.TabIndex = 19;
            this.btnDeletePic.Text = "Delete Picture";
            this.btnDeletePic.Click += new System.EventHandler(this.btnDeletePic_Click);
            // 
            // btnAddPic
            // 
            this.btnAddPic.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.btnAddPic.Appearance.BackColor2 = System.Drawing.Color.DodgerBlue;
            this.btnAddPic.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnAddPic.Appearance.Options.UseBackColor = true;
            this.btnAddPic.Location = new System.Drawing.Point(902, 35);
            this.btnAddPic.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.btnAddPic.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAddPic.Name = "btnAddPic";
            this.btnAddPic.Size = new System.Drawing.Size(75, 35);
            this.btnAddPic.TabIndex = 18;
            this.btnAddPic.Text = "Add Picture";
            this.btnAddPic.Click += new System.EventHandler(this.btnAddPic_Click);
            // 
            // xdgJobPics
            // 
            this.xdgJobPics.DataSource = this.bsJobPics;
            this.xdgJobPics.Dock = System.Windows.Forms.DockStyle.Left;
            this.xdgJobPics.Location = new System.Drawing.Point(0, 0);
            this.xdgJobPics.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat;
            this.xdgJobPics.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdgJobPics.MainView = this.gvwJobPics;
            this.xdgJobPics.Name = "xdgJobPics";
            this.xdgJobPics.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.picEdit});
            this.xdgJobPics.Size = new System.Drawing.Size(873, 303);
            this.xdgJobPics.TabIndex = 1;
            this.xdgJobPics.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobPics});
            // 
            // bsJobPics
            // 
            this.bsJobPics.DataSource = typeof(NorlaVio.BusinessEntities.JobPhoto);
            // 
            // gvwJobPics
            // 
            this.gvwJobPics.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.Empty.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(229)))), ((int)(((byte)(234)))), ((int)(((byte)(237)))));
            this.gvwJobPics.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.FilterPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwJobPics.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.GroupButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.GroupFooter.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.GroupPanel.BackColor = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Tomato;
            this.gvwJobPics.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwJobPics.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(224)))), ((int)(((byte)(192)))));
            this.gvwJobPics.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwJobPics.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwJobPics.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwJobPics.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwJobPics.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvwJobPics.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(153)))), ((int)(((byte)(195)))));
            this.gvwJobPics.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwJobPics.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(251)))), ((int)(((byte)(252)))));
            this.gvwJobPics.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(251)))), ((int)(((byte)(250)))), ((int)(((byte)(248)))));
            this.gvwJobPics.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwJobPics.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwJobPics.Appearance.Preview.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.Preview.Options.UseFont = true;
            this.gvwJobPics.Appearance.Preview.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(251)))), ((int)(((byte)(252)))));
            this.gvwJobPics.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwJobPics.Appearance.Row.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.Row.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(107)))), ((int)(((byte)(133)))), ((int)(((byte)(179)))));
            this.gvwJobPics.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwJobPics.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwJobPics.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwJobPics.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwJobPics.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwJobPics.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwJobPics.ColumnPanelRowHeight = 35;
            this.gvwJobPics.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID4,
            this.colJobID4,
            this.colPhoto});
            this.gvwJobPics.DetailHeight = 650;
            this.gvwJobPics.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            styleFormatCondition4.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            styleFormatCondition4.Appearance.BackColor2 = System.Drawing.Color.Red;
            styleFormatCondition4.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition4.Appearance.Options.UseBackColor = true;
            styleFormatCondition4.ApplyToRow = true;
            styleFormatCondition4.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
            styleFormatCondition4.Expression = "False";
            this.gvwJobPics.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
            styleFormatCondition4});
            this.gvwJobPics.GridControl = this.xdgJobPics;
            this.gvwJobPics.Name = "gvwJobPics";
            this.gvwJobPics.OptionsBehavior.Editable = false;
            this.gvwJobPics.OptionsView.ColumnAutoWidth = false;
            this.gvwJobPics.DoubleClick += new System.EventHandler(this.gvwJobPics_DoubleClick);
            // 
            // colID4
            // 
            this.colID4.FieldName = "ID";
            this.colID4.Name = "colID4";
            // 
            // colJobID4
            // 
            this.colJobID4.FieldName = "JobID";
            this.colJobID4.Name = "colJobID4";
            // 
            // colPhoto
            // 
            this.colPhoto.ColumnEdit = this.picEdit;
            this.colPhoto.FieldName = "Photo";
            this.colPhoto.MaxWidth = 600;
            this.colPhoto.MinWidth = 100;
            this.colPhoto.Name = "colPhoto";
            this.colPhoto.Visible = true;
            this.colPhoto.VisibleIndex = 0;
            this.colPhoto.Width = 406;
            // 
            // picEdit
            // 
            this.picEdit.Name = "picEdit";
            this.picEdit.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
            // 
            // xtabActivities
            // 
            this.xtabActivities.Controls.Add(this.xdgActivityLog);
            this.xtabActivities.Name = "xtabActivities";
            this.xtabActivities.PageVisible = false;
            this.xtabActivities.Size = new System.Drawing.Size(1154, 303);
            this.xtabActivities.Text = "Activities";
            // 
            // xdgActivityLog
            // 
            this.xdgActivityLog.DataSource = this.bsActivityLog;
            this.xdgActivityLog.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgActivityLog.Location = new System.Drawing.Point(0, 0);
            this.xdgActivityLog.MainView = this.gvwActivityLog;
            this.xdgActivityLog.MenuManager = this.barManager;
            this.xdgActivityLog.Name = "xdgActivityLog";
            this.xdgActivityLog.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupUser,
            this.lupTypes,
            this.lupCustomer,
            this.lupEquip});
            this.xdgActivityLog.Size = new System.Drawing.Size(1154, 303);
            this.xdgActivityLog.TabIndex = 1;
            this.xdgActivityLog.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwActivityLog});
            // 
            // bsActivityLog
            // 
            this.bsActivityLog.DataSource = typeof(NorlaVio.BusinessEntities.Activity);
            // 
            // gvwActivityLog
            // 
            this.gvwActivityLog.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwActivityLog.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwActivityLog.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(190)))), ((int)(((byte)(243)))));
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.Empty.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(231)))), ((int)(((byte)(242)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwActivityLog.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwActivityLog.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwActivityLog.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.gvwActivityLog.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(49)))), ((int)(((byte)(106)))), ((int)(((byte)(197)))));
            this.gvwActivityLog.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwActivityLog.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwActivityLog.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwActivityLog.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwActivityLog.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvwActivityLog.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.GroupRow.Options.UseFont = true;
            this.gvwActivityLog.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwActivityLog.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwActivityLog.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwActivityLog.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwActivityLog.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwActivityLog.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwActivityLog.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvwActivityLog.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(153)))), ((int)(((byte)(228)))));
            this.gvwActivityLog.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(224)))), ((int)(((byte)(251)))));
            this.gvwActivityLog.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwActivityLog.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(252)))), ((int)(((byte)(255)))));
            this.gvwActivityLog.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(129)))), ((int)(((byte)(185)))));
            this.gvwActivityLog.Appearance.Preview.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.Preview.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwActivityLog.Appearance.Row.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.Row.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(69)))), ((int)(((byte)(126)))), ((int)(((byte)(217)))));
            this.gvwActivityLog.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwActivityLog.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwActivityLog.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwActivityLog.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwActivityLog.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwActivityLog.ColumnPanelRowHeight = 35;
            this.gvwActivityLog.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID2,
            this.colActivityDate,
            this.colActivityUser,
            this.colActivityType,
            this.colCustomerID1,
            this.colJobID3,
            this.colEquipID2,
            this.colDetails2});
            this.gvwActivityLog.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            this.gvwActivityLog.GridControl = this.xdgActivityLog;
            this.gvwActivityLog.GroupFormat = "[#image]{1} {2}";
            this.gvwActivityLog.Name = "gvwActivityLog";
            this.gvwActivityLog.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwActivityLog.OptionsBehavior.Editable = false;
            this.gvwActivityLog.OptionsView.ColumnAutoWidth = false;
            this.gvwActivityLog.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwActivityLog.OptionsView.EnableAppearanceOddRow = true;
            this.gvwActivityLog.OptionsView.ShowFooter = true;
            this.gvwActivityLog.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colActivityDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwActivityLog.DoubleClick += new System.EventHandler(this.gvwActivities_DoubleClick);
            // 
            // colID2
            // 
            this.colID2.FieldName = "ID";
            this.colID2.Name = "colID2";
            // 
            // colActivityDate
            // 
            this.colActivityDate.Caption = "Date";
            this.colActivityDate.FieldName = "ActivityDate";
            this.colActivityDate.Name = "colActivityDate";
            this.colActivityDate.Visible = true;
            this.colActivityDate.VisibleIndex = 0;
            // 
            // colActivityUser
            // 
            this.colActivityUser.Caption = "User";
            this.colActivityUser.ColumnEdit = this.lupUser;
            this.colActivityUser.FieldName = "ActivityUser";
            this.colActivityUser.Name = "colActivityUser";
            this.colActivityUser.Visible = true;
            this.colActivityUser.VisibleIndex = 2;
            this.colActivityUser.Width = 100;
            // 
            // lupUser
            // 
            this.lupUser.AutoHeight = false;
            this.lupUser.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupUser.DisplayMember = "AKA";
            this.lupUser.Name = "lupUser";
            this.lupUser.NullText = "";
            this.lupUser.ValueMember = "ID";
            // 
            // colActivityType
            // 
            this.colActivityType.Caption = "Type";
            this.colActivityType.ColumnEdit = this.lupTypes;
            this.colActivityType.FieldName = "ActivityType";
            this.colActivityType.Name = "colActivityType";
            this.colActivityType.Visible = true;
            this.colActivityType.VisibleIndex = 1;
            // 
            // lupTypes
            // 
            this.lupTypes.AutoHeight = false;
            this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTypes.DisplayMember = "Description";
            this.lupTypes.Name = "lupTypes";
            this.lupTypes.NullText = "";
            this.lupTypes.ValueMember = "ID";
            // 
            // colCustomerID1
            // 
            this.colCustomerID1.Caption = "Customer";
            this.colCustomerID1.ColumnEdit = this.lupCustomer;
            this.colCustomerID1.FieldName = "CustomerID";
            this.colCustomerID1.Name = "colCustomerID1";
            this.colCustomerID1.Visible = true;
            this.colCustomerID1.VisibleIndex = 3;
            this.colCustomerID1.Width = 110;
            // 
            // lupCustomer
            // 
            this.lupCustomer.AutoHeight = false;
            this.lupCustomer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCustomer.DisplayMember = "MainName";
            this.lupCustomer.Name = "lupCustomer";
            this.lupCustomer.NullText = "";
            this.lupCustomer.ValueMember = "ID";
            // 
            // colJobID3
            // 
            this.colJobID3.FieldName = "JobID";
            this.colJobID3.Name = "colJobID3";
            // 
            // colEquipID2
            // 
            this.colEquipID2.Caption = "Equipment";
            this.colEquipID2.ColumnEdit = this.lupEquip;
            this.colEquipID2.FieldName = "EquipID";
            this.colEquipID2.Name = "colEquipID2";
            this.colEquipID2.Visible = true;
            this.colEquipID2.VisibleIndex = 4;
            this.colEquipID2.Width = 95;
            // 
            // lupEquip
            // 
            this.lupEquip.AutoHeight = false;
            this.lupEquip.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquip.DisplayMember = "PlantID";
            this.lupEquip.Name = "lupEquip";
            this.lupEquip.NullText = "";
            this.lupEquip.ValueMember = "ID";
            // 
            // colDetails2
            // 
            this.colDetails2.FieldName = "Details";
            this.colDetails2.Name = "colDetails2";
            this.colDetails2.Visible = true;
            this.colDetails2.VisibleIndex = 5;
            this.colDetails2.Width = 345;
            // 
            // bsTaskTypes
            // 
            this.bsTaskTypes.DataSource = typeof(NorlaVio.BusinessEntities.TaskType);
            // 
            // bsTaskStatuses
            // 
            this.bsTaskStatuses.DataSource = typeof(NorlaVio.BusinessEntities.TaskStatuses);
            // 
            // bsAssets
            // 
            this.bsAssets.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // bsJob
            // 
            this.bsJob.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // bsGLAccounts
            // 
            this.bsGLAccounts.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // bsCouriers
            // 
            this.bsCouriers.DataSource = typeof(NorlaVio.BusinessEntities.Courier);
            // 
            // bsActivityType
            // 
            this.bsActivityType.DataSource = typeof(NorlaVio.BusinessEntities.ActivityType);
            // 
            // bsSatisfactions
            // 
            this.bsSatisfactions.DataSource = typeof(NorlaVio.BusinessEntities.Satisfaction);
            // 
            // openFileDialogJobs
            // 
            this.openFileDialogJobs.FileName = "openFileDialogJobs";
            this.openFileDialogJobs.Title = "Browse for a file to add to this Job";
            // 
            // panelDates
            // 
            this.panelDates.Appearance.BackColor = System.Drawing.Color.White;
            this.panelDates.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
            this.panelDates.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelDates.Appearance.Options.UseBackColor = true;
            this.panelDates.Controls.Add(this.btnActivity);
            this.panelDates.Controls.Add(this.btnCompleted);
            this.panelDates.Controls.Add(this.btnInvoiced);
            this.panelDates.Controls.Add(this.btnPickedUp);
            this.panelDates.Controls.Add(this.btnRepaired);
            this.panelDates.Controls.Add(this.btnJobDue);
            this.panelDates.Controls.Add(this.btnApproved);
            this.panelDates.Controls.Add(this.btnQuoted);
            this.panelDates.Controls.Add(this.btnEquipIn);
            this.panelDates.Controls.Add(this.btnJobIn);
            this.panelDates.Controls.Add(this.timePickedUp);
            this.panelDates.Controls.Add(this.dtePickedUp);
            this.panelDates.Controls.Add(this.timeJobCompleted);
            this.panelDates.Controls.Add(this.timeApproved);
            this.panelDates.Controls.Add(this.timeEquipIn);
            this.panelDates.Controls.Add(this.dteJobCompleted);
            this.panelDates.Controls.Add(this.timeQuoted);
            this.panelDates.Controls.Add(this.dteApproved);
            this.panelDates.Controls.Add(this.dteEquipIn);
            this.panelDates.Controls.Add(this.dteQuoted);
            this.panelDates.Controls.Add(this.timeJobIn);
            this.panelDates.Controls.Add(this.dteJobIn);
            this.panelDates.Controls.Add(this.timeInvoiced);
            this.panelDates.Controls.Add(this.timeJobDue);
            this.panelDates.Controls.Add(this.timeRepaired);
            this.panelDates.Controls.Add(this.dteInvoiced);
            this.panelDates.Controls.Add(this.dteJobDue);
            this.panelDates.Controls.Add(this.dteRepaired);
            this.panelDates.Controls.Add(this.lblActivity);
            this.panelDates.Controls.Add(this.memoActivity);
            this.panelDates.Controls.Add(this.btnStartStop);
            this.panelDates.Controls.Add(this.timeActivity);
            this.panelDates.Controls.Add(this.dteActivity);
            this.panelDates.Location = new System.Drawing.Point(1, 185);
            this.panelDates.Name = "panelDates";
            this.panelDates.Size = new System.Drawing.Size(237, 218);
            this.panelDates.TabIndex = 49;
            // 
            // btnActivity
            // 
            this.btnActivity.Appearance.Options.UseTextOptions = true;
            this.btnActivity.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.btnActivity.Location = new System.Drawing.Point(7, 313);
            this.btnActivity.Name = "btnActivity";
            this.btnActivity.Size = new System.Drawing.Size(75, 20);
            this.btnActivity.TabIndex = 60;
            this.btnActivity.Tag = "Activity";
            this.btnActivity.Text = "Activity";
            this.btnActivity.Click += new System.EventHandler(this.btnDate_Click);
            // 
            // btnCompleted
            // 
            this.btnCompleted.Appearance.Options.UseTextOptions = true;
            this.btnCompleted.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.btnCompleted.Enabled = false;
            this.btnCompleted.Location = new System.Drawing.Point(7, 290);
            this.btnCompleted.Name = "btnCompleted";
            this.btnCompleted.Size = new System.Drawing.Size(75, 20);
            this.btnCompleted.TabIndex = 60;
            this.btnCompleted.Tag = "Completed";
            this.btnCompleted.Text = "Completed";
            this.btnCompleted.Click += new System.EventHandler(this.btnDate_Click);
            // 
            // btnInvoiced
            // 
            this.btnInvoiced.Appearance.Options.UseTextOptions = true;
            this.btnInvoiced.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.btnInvoiced.Enabled = false;
            this.btnInvoiced.Location = new System.Drawing.Point(7, 267);
            this.btnInvoiced.Name = "btnInvoiced";
            this.btnInvoiced.Size = new System.Drawing.Size(75, 20);
            this.btnInvoiced.TabIndex = 60;
            this.btnInvoiced.Tag = "Invoiced";
            this.btnInvoiced.Text = "Invoiced";
            this.btnInvoiced.Click += new System.EventHandler(this.btnDate_Click);
            // 
            // btnPickedUp
            // 
            this.btnPickedUp.Appearance.Options.UseTextOptions = true;
            this.btnPickedUp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.btnPickedUp.Enabled = false;
            this.btnPickedUp.Location = new System.Drawing.Point(7, 244);
            this.btnPickedUp.Name = "btnPickedUp";
            this.btnPickedUp.Size = new System.Drawing.Size(75, 20);
            this.btnPickedUp.TabIndex = 60;
            this.btnPickedUp.Tag = "Picked Up";
            this.btnPickedUp.Text = "Picked Up";
            this.btnPickedUp.Click += new System.EventHandler(this.btnDate_Click);
            // 
            // btnRepaired
            // 
            this.btnRepaired.Appearance.Options.UseTextOptions = true;
            this.btnRepaired.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.btnRepaired.Enabled = false;
            this.btnRepaired.Location = new System.Drawing.Point(8, 221);
            this.btnRepaired.Name = "btnRepaired";
            this.btnRepaired.Size = new System.Drawing.Size(75, 20);
        }
    }
}
