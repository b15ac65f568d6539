namespace NorlaVio.UserInterface
{
    partial class CRUDEquipment
    {
        #region Component Designer generated code

        /// <summary>
        /// Member InitializeComponent.
        /// </summary>
        private void InitializeComponentPart9()
        {
            this.gvwParts.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwParts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(93)))), ((int)(((byte)(158)))), ((int)(((byte)(64)))));
            this.gvwParts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwParts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(253)))), ((int)(((byte)(246)))));
            this.gvwParts.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwParts.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.Preview.Options.UseBackColor = true;
            this.gvwParts.Appearance.Preview.Options.UseFont = true;
            this.gvwParts.Appearance.Preview.Options.UseForeColor = true;
            this.gvwParts.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwParts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.Row.Options.UseBackColor = true;
            this.gvwParts.Appearance.Row.Options.UseForeColor = true;
            this.gvwParts.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwParts.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwParts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwParts.ColumnPanelRowHeight = 40;
            this.gvwParts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID3,
            this.colQty,
            this.colPartCode,
            this.colPartParent,
            this.colSerialNum1,
            this.colDescrip1,
            this.colGLCostCode,
            this.colBuyPrice,
            this.colGLSaleCode,
            this.colSellPrice,
            this.colOrderNum,
            this.colDateOrdered,
            this.colDateReceived});
            this.gvwParts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwParts.GridControl = this.xdgParts;
            this.gvwParts.GroupFormat = "[#image]{1} {2}";
            this.gvwParts.Name = "gvwParts";
            this.gvwParts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwParts.OptionsBehavior.Editable = false;
            this.gvwParts.OptionsView.ColumnAutoWidth = false;
            this.gvwParts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwParts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwParts.OptionsView.ShowFooter = true;
            this.gvwParts.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colDescrip1, DevExpress.Data.ColumnSortOrder.Ascending)});
            // 
            // colID3
            // 
            this.colID3.FieldName = "ID";
            this.colID3.Name = "colID3";
            // 
            // colQty
            // 
            this.colQty.FieldName = "Qty";
            this.colQty.Name = "colQty";
            this.colQty.Visible = true;
            this.colQty.VisibleIndex = 0;
            // 
            // colPartCode
            // 
            this.colPartCode.FieldName = "PartCode";
            this.colPartCode.Name = "colPartCode";
            this.colPartCode.Visible = true;
            this.colPartCode.VisibleIndex = 1;
            // 
            // colPartParent
            // 
            this.colPartParent.FieldName = "PartParent";
            this.colPartParent.Name = "colPartParent";
            // 
            // colSerialNum1
            // 
            this.colSerialNum1.FieldName = "SerialNum";
            this.colSerialNum1.Name = "colSerialNum1";
            this.colSerialNum1.Visible = true;
            this.colSerialNum1.VisibleIndex = 2;
            // 
            // colDescrip1
            // 
            this.colDescrip1.Caption = "Description";
            this.colDescrip1.FieldName = "Descrip";
            this.colDescrip1.Name = "colDescrip1";
            this.colDescrip1.Visible = true;
            this.colDescrip1.VisibleIndex = 3;
            this.colDescrip1.Width = 300;
            // 
            // colGLCostCode
            // 
            this.colGLCostCode.FieldName = "GLCostCode";
            this.colGLCostCode.Name = "colGLCostCode";
            // 
            // colBuyPrice
            // 
            this.colBuyPrice.FieldName = "BuyPrice";
            this.colBuyPrice.Name = "colBuyPrice";
            this.colBuyPrice.Visible = true;
            this.colBuyPrice.VisibleIndex = 4;
            // 
            // colGLSaleCode
            // 
            this.colGLSaleCode.FieldName = "GLSaleCode";
            this.colGLSaleCode.Name = "colGLSaleCode";
            // 
            // colSellPrice
            // 
            this.colSellPrice.FieldName = "SellPrice";
            this.colSellPrice.Name = "colSellPrice";
            this.colSellPrice.Visible = true;
            this.colSellPrice.VisibleIndex = 5;
            // 
            // colOrderNum
            // 
            this.colOrderNum.FieldName = "OrderNum";
            this.colOrderNum.Name = "colOrderNum";
            this.colOrderNum.Visible = true;
            this.colOrderNum.VisibleIndex = 6;
            // 
            // colDateOrdered
            // 
            this.colDateOrdered.FieldName = "DateOrdered";
            this.colDateOrdered.Name = "colDateOrdered";
            this.colDateOrdered.Visible = true;
            this.colDateOrdered.VisibleIndex = 7;
            // 
            // colDateReceived
            // 
            this.colDateReceived.FieldName = "DateReceived";
            this.colDateReceived.Name = "colDateReceived";
            this.colDateReceived.Visible = true;
            this.colDateReceived.VisibleIndex = 8;
            this.colDateReceived.Width = 80;
            // 
            // repositoryItemLookUpEdit18
            // 
            this.repositoryItemLookUpEdit18.AutoHeight = false;
            this.repositoryItemLookUpEdit18.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit18.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit18.DisplayMember = "Name";
            this.repositoryItemLookUpEdit18.Name = "repositoryItemLookUpEdit18";
            this.repositoryItemLookUpEdit18.NullText = "";
            this.repositoryItemLookUpEdit18.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit19
            // 
            this.repositoryItemLookUpEdit19.AutoHeight = false;
            this.repositoryItemLookUpEdit19.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit19.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit19.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit19.DropDownRows = 20;
            this.repositoryItemLookUpEdit19.Name = "repositoryItemLookUpEdit19";
            this.repositoryItemLookUpEdit19.NullText = "";
            this.repositoryItemLookUpEdit19.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit20
            // 
            this.repositoryItemLookUpEdit20.AutoHeight = false;
            this.repositoryItemLookUpEdit20.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit20.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit20.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit20.Name = "repositoryItemLookUpEdit20";
            this.repositoryItemLookUpEdit20.NullText = "";
            this.repositoryItemLookUpEdit20.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit21
            // 
            this.repositoryItemLookUpEdit21.AutoHeight = false;
            this.repositoryItemLookUpEdit21.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit21.DisplayMember = "Name";
            this.repositoryItemLookUpEdit21.Name = "repositoryItemLookUpEdit21";
            this.repositoryItemLookUpEdit21.NullText = "";
            this.repositoryItemLookUpEdit21.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit22
            // 
            this.repositoryItemLookUpEdit22.AutoHeight = false;
            this.repositoryItemLookUpEdit22.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit22.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit22.Name = "repositoryItemLookUpEdit22";
            this.repositoryItemLookUpEdit22.NullText = "";
            this.repositoryItemLookUpEdit22.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit23
            // 
            this.repositoryItemLookUpEdit23.AutoHeight = false;
            this.repositoryItemLookUpEdit23.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit23.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit23.DisplayMember = "Description";
            this.repositoryItemLookUpEdit23.Name = "repositoryItemLookUpEdit23";
            this.repositoryItemLookUpEdit23.NullText = "";
            this.repositoryItemLookUpEdit23.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit15
            // 
            this.repositoryItemLookUpEdit15.AutoHeight = false;
            this.repositoryItemLookUpEdit15.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit15.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit15.DisplayMember = "Description";
            this.repositoryItemLookUpEdit15.Name = "repositoryItemLookUpEdit15";
            this.repositoryItemLookUpEdit15.NullText = "";
            this.repositoryItemLookUpEdit15.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit16
            // 
            this.repositoryItemLookUpEdit16.AutoHeight = false;
            this.repositoryItemLookUpEdit16.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit16.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit16.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit16.DropDownRows = 15;
            this.repositoryItemLookUpEdit16.Name = "repositoryItemLookUpEdit16";
            this.repositoryItemLookUpEdit16.NullText = "";
            this.repositoryItemLookUpEdit16.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit24
            // 
            this.repositoryItemLookUpEdit24.AutoHeight = false;
            this.repositoryItemLookUpEdit24.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit24.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit24.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit24.DropDownRows = 20;
            this.repositoryItemLookUpEdit24.Name = "repositoryItemLookUpEdit24";
            this.repositoryItemLookUpEdit24.NullText = "";
            this.repositoryItemLookUpEdit24.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit17
            // 
            this.repositoryItemLookUpEdit17.AutoHeight = false;
            this.repositoryItemLookUpEdit17.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit17.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit17.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit17.DropDownRows = 20;
            this.repositoryItemLookUpEdit17.Name = "repositoryItemLookUpEdit17";
            this.repositoryItemLookUpEdit17.NullText = "";
            this.repositoryItemLookUpEdit17.ValueMember = "ID";
            // 
            // xtabPrestarts
            // 
            this.xtabPrestarts.Controls.Add(this.gcPrestarts);
            this.xtabPrestarts.Name = "xtabPrestarts";
            this.xtabPrestarts.Size = new System.Drawing.Size(976, 327);
            this.xtabPrestarts.Text = "Inspections";
            // 
            // gcPrestarts
            // 
            this.gcPrestarts.DataSource = this.bsPrestarts;
            this.gcPrestarts.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gcPrestarts.Location = new System.Drawing.Point(0, 0);
            this.gcPrestarts.MainView = this.gvwPrestarts;
            this.gcPrestarts.MenuManager = this.barManager;
            this.gcPrestarts.Name = "gcPrestarts";
            this.gcPrestarts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEmployees});
            this.gcPrestarts.Size = new System.Drawing.Size(976, 327);
            this.gcPrestarts.TabIndex = 0;
            this.gcPrestarts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwPrestarts});
            // 
            // bsPrestarts
            // 
            this.bsPrestarts.DataSource = typeof(NorlaVio.BusinessEntities.PreStart);
            // 
            // gvwPrestarts
            // 
            this.gvwPrestarts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwPrestarts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwPrestarts.ColumnPanelRowHeight = 35;
            this.gvwPrestarts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID5,
            this.colEquipmentID,
            this.colPreStartDate,
            this.colOperator,
            this.colFormNum,
            this.colEquipHours,
            this.colEquipKlms,
            this.colJobID3,
            this.colNotes});
            this.gvwPrestarts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwPrestarts.GridControl = this.gcPrestarts;
            this.gvwPrestarts.GroupFormat = "[#image]{1} {2}";
            this.gvwPrestarts.Name = "gvwPrestarts";
            this.gvwPrestarts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwPrestarts.OptionsBehavior.Editable = false;
            this.gvwPrestarts.OptionsView.ColumnAutoWidth = false;
            this.gvwPrestarts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwPrestarts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwPrestarts.OptionsView.ShowFooter = true;
            this.gvwPrestarts.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colPreStartDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwPrestarts.DoubleClick += new System.EventHandler(this.gvwPrestarts_DoubleClick);
            // 
            // colID5
            // 
            this.colID5.FieldName = "ID";
            this.colID5.Name = "colID5";
            this.colID5.Visible = true;
            this.colID5.VisibleIndex = 6;
            this.colID5.Width = 57;
            // 
            // colEquipmentID
            // 
            this.colEquipmentID.FieldName = "EquipmentID";
            this.colEquipmentID.Name = "colEquipmentID";
            // 
            // colPreStartDate
            // 
            this.colPreStartDate.Caption = "Date";
            this.colPreStartDate.FieldName = "PreStartDate";
            this.colPreStartDate.Name = "colPreStartDate";
            this.colPreStartDate.Visible = true;
            this.colPreStartDate.VisibleIndex = 0;
            this.colPreStartDate.Width = 99;
            // 
            // colOperator
            // 
            this.colOperator.ColumnEdit = this.lupEmployees;
            this.colOperator.FieldName = "Operator";
            this.colOperator.Name = "colOperator";
            this.colOperator.Visible = true;
            this.colOperator.VisibleIndex = 2;
            this.colOperator.Width = 211;
            // 
            // lupEmployees
            // 
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "FullName";
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.ValueMember = "ID";
            // 
            // colFormNum
            // 
            this.colFormNum.FieldName = "FormNum";
            this.colFormNum.Name = "colFormNum";
            this.colFormNum.Visible = true;
            this.colFormNum.VisibleIndex = 1;
            // 
            // colEquipHours
            // 
            this.colEquipHours.Caption = "Asset Hours";
            this.colEquipHours.FieldName = "EquipHours";
            this.colEquipHours.Name = "colEquipHours";
            this.colEquipHours.Visible = true;
            this.colEquipHours.VisibleIndex = 3;
            this.colEquipHours.Width = 86;
            // 
            // colEquipKlms
            // 
            this.colEquipKlms.Caption = "Asset Klms";
            this.colEquipKlms.FieldName = "EquipKlms";
            this.colEquipKlms.Name = "colEquipKlms";
            this.colEquipKlms.Visible = true;
            this.colEquipKlms.VisibleIndex = 4;
            this.colEquipKlms.Width = 92;
            // 
            // colJobID3
            // 
            this.colJobID3.FieldName = "JobID";
            this.colJobID3.Name = "colJobID3";
            this.colJobID3.Visible = true;
            this.colJobID3.VisibleIndex = 5;
            this.colJobID3.Width = 104;
            // 
            // colNotes
            // 
            this.colNotes.FieldName = "Notes";
            this.colNotes.Name = "colNotes";
            // 
            // xtabTimesheets
            // 
            this.xtabTimesheets.Controls.Add(this.xdgTimesheets);
            this.xtabTimesheets.Name = "xtabTimesheets";
            this.xtabTimesheets.Size = new System.Drawing.Size(976, 327);
            this.xtabTimesheets.Text = "Timesheets";
            // 
            // xdgTimesheets
            // 
            this.xdgTimesheets.DataSource = this.bsTimesheets;
            this.xdgTimesheets.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgTimesheets.Location = new System.Drawing.Point(0, 0);
            this.xdgTimesheets.MainView = this.gvwTimesheets;
            this.xdgTimesheets.MenuManager = this.barManager;
            this.xdgTimesheets.Name = "xdgTimesheets";
            this.xdgTimesheets.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit29,
            this.repositoryItemLookUpEdit30,
            this.repositoryItemLookUpEdit31,
            this.repositoryItemLookUpEdit32,
            this.repositoryItemLookUpEdit33,
            this.repositoryItemLookUpEdit34,
            this.repositoryItemLookUpEdit26,
            this.repositoryItemLookUpEdit27,
            this.repositoryItemLookUpEdit25,
            this.repositoryItemLookUpEdit28,
            this.lupEmployee,
            this.lupEquipUsed,
            this.lupMaterial,
            this.lupProject,
            this.lupJob});
            this.xdgTimesheets.Size = new System.Drawing.Size(976, 327);
            this.xdgTimesheets.TabIndex = 1;
            this.xdgTimesheets.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTimesheets});
            // 
            // bsTimesheets
            // 
            this.bsTimesheets.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheet);
            // 
            // gvwTimesheets
            // 
            this.gvwTimesheets.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTimesheets.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(190)))), ((int)(((byte)(243)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(247)))), ((int)(((byte)(251)))), ((int)(((byte)(255)))));
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.Empty.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(231)))), ((int)(((byte)(242)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwTimesheets.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.gvwTimesheets.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(49)))), ((int)(((byte)(106)))), ((int)(((byte)(197)))));
            this.gvwTimesheets.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTimesheets.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(62)))), ((int)(((byte)(109)))), ((int)(((byte)(185)))));
            this.gvwTimesheets.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(216)))), ((int)(((byte)(247)))));
            this.gvwTimesheets.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvwTimesheets.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseFont = true;
            this.gvwTimesheets.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(132)))), ((int)(((byte)(171)))), ((int)(((byte)(228)))));
            this.gvwTimesheets.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(236)))), ((int)(((byte)(254)))));
            this.gvwTimesheets.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwTimesheets.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwTimesheets.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwTimesheets.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(153)))), ((int)(((byte)(228)))));
            this.gvwTimesheets.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(224)))), ((int)(((byte)(251)))));
            this.gvwTimesheets.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwTimesheets.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(252)))), ((int)(((byte)(255)))));
            this.gvwTimesheets.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(129)))), ((int)(((byte)(185)))));
            this.gvwTimesheets.Appearance.Preview.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.Preview.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwTimesheets.Appearance.Row.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.Row.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(69)))), ((int)(((byte)(126)))), ((int)(((byte)(217)))));
            this.gvwTimesheets.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwTimesheets.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwTimesheets.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwTimesheets.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(99)))), ((int)(((byte)(127)))), ((int)(((byte)(196)))));
            this.gvwTimesheets.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwTimesheets.ColumnPanelRowHeight = 35;
            this.gvwTimesheets.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID6,
            this.colTimeSheetNum,
            this.colEmployeeID,
            this.colFormDate,
            this.colProjectID,
            this.colJobID4,
            this.colJobLocation,
            this.colHoursWorked,
            this.colDescription1});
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
            this.gvwTimesheets.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colFormDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwTimesheets.DoubleClick += new System.EventHandler(this.gvwTimesheets_DoubleClick);
            // 
            // colID6
            // 
            this.colID6.FieldName = "ID";
            this.colID6.Name = "colID6";
            this.colID6.Width = 38;
            // 
            // colTimeSheetNum
            // 
            this.colTimeSheetNum.FieldName = "TimeSheetNum";
            this.colTimeSheetNum.Name = "colTimeSheetNum";
            this.colTimeSheetNum.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TimeSheetNum", "{0}")});
            this.colTimeSheetNum.Visible = true;
            this.colTimeSheetNum.VisibleIndex = 0;
            // 
            // colEmployeeID
            // 
            this.colEmployeeID.Caption = "Employee";
            this.colEmployeeID.ColumnEdit = this.lupEmployee;
            this.colEmployeeID.FieldName = "EmployeeID";
            this.colEmployeeID.Name = "colEmployeeID";
            this.colEmployeeID.Visible = true;
            this.colEmployeeID.VisibleIndex = 2;
            this.colEmployeeID.Width = 129;
            // 
            // lupEmployee
            // 
            this.lupEmployee.AutoHeight = false;
            this.lupEmployee.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployee.DataSource = this.bsEmployees;
            this.lupEmployee.DisplayMember = "AKA";
            this.lupEmployee.Name = "lupEmployee";
            this.lupEmployee.ValueMember = "ID";
            // 
            // colFormDate
            // 
            this.colFormDate.FieldName = "FormDate";
            this.colFormDate.Name = "colFormDate";
            this.colFormDate.Visible = true;
            this.colFormDate.VisibleIndex = 1;
            this.colFormDate.Width = 82;
            // 
            // colProjectID
            // 
            this.colProjectID.Caption = "Project";
            this.colProjectID.ColumnEdit = this.lupProject;
            this.colProjectID.FieldName = "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Visible = true;
            this.colProjectID.VisibleIndex = 3;
            this.colProjectID.Width = 86;
            // 
            // lupProject
            // 
            this.lupProject.AutoHeight = false;
            this.lupProject.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProject.DataSource = this.bsProjects;
            this.lupProject.DisplayMember = "ProjectNum";
            this.lupProject.Name = "lupProject";
            this.lupProject.ValueMember = "ID";
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // colJobID4
            // 
            this.colJobID4.Caption = "Job";
            this.colJobID4.ColumnEdit = this.lupJob;
            this.colJobID4.FieldName = "JobID";
            this.colJobID4.Name = "colJobID4";
            this.colJobID4.Visible = true;
            this.colJobID4.VisibleIndex = 4;
            this.colJobID4.Width = 84;
            // 
            // lupJob
            // 
            this.lupJob.AutoHeight = false;
            this.lupJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJob.DataSource = this.bsTimesheetJobs;
            this.lupJob.DisplayMember = "JobNum";
            this.lupJob.Name = "lupJob";
            this.lupJob.ValueMember = "ID";
            // 
            // bsTimesheetJobs
            // 
            this.bsTimesheetJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // colJobLocation
            // 
            this.colJobLocation.FieldName = "JobLocation";
            this.colJobLocation.Name = "colJobLocation";
            this.colJobLocation.Visible = true;
            this.colJobLocation.VisibleIndex = 5;
            this.colJobLocation.Width = 96;
            // 
            // colHoursWorked
            // 
            this.colHoursWorked.FieldName = "HoursWorked";
            this.colHoursWorked.Name = "colHoursWorked";
            this.colHoursWorked.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "HoursWorked", "SUM={0:0.##}")});
            this.colHoursWorked.Visible = true;
            this.colHoursWorked.VisibleIndex = 6;
            this.colHoursWorked.Width = 59;
            // 
            // colDescription1
            // 
            this.colDescription1.FieldName = "Description";
            this.colDescription1.Name = "colDescription1";
            this.colDescription1.Visible = true;
            this.colDescription1.VisibleIndex = 7;
            this.colDescription1.Width = 183;
            // 
            // repositoryItemLookUpEdit29
            // 
            this.repositoryItemLookUpEdit29.AutoHeight = false;
            this.repositoryItemLookUpEdit29.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit29.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit29.DisplayMember = "Name";
            this.repositoryItemLookUpEdit29.Name = "repositoryItemLookUpEdit29";
            this.repositoryItemLookUpEdit29.NullText = "";
            this.repositoryItemLookUpEdit29.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit30
            // 
            this.repositoryItemLookUpEdit30.AutoHeight = false;
            this.repositoryItemLookUpEdit30.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit30.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit30.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit30.DropDownRows = 20;
            this.repositoryItemLookUpEdit30.Name = "repositoryItemLookUpEdit30";
            this.repositoryItemLookUpEdit30.NullText = "";
            this.repositoryItemLookUpEdit30.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit31
            // 
            this.repositoryItemLookUpEdit31.AutoHeight = false;
            this.repositoryItemLookUpEdit31.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit31.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit31.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit31.Name = "repositoryItemLookUpEdit31";
            this.repositoryItemLookUpEdit31.NullText = "";
            this.repositoryItemLookUpEdit31.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit32
            // 
            this.repositoryItemLookUpEdit32.AutoHeight = false;
            this.repositoryItemLookUpEdit32.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit32.DisplayMember = "Name";
            this.repositoryItemLookUpEdit32.Name = "repositoryItemLookUpEdit32";
            this.repositoryItemLookUpEdit32.NullText = "";
            this.repositoryItemLookUpEdit32.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit33
            // 
            this.repositoryItemLookUpEdit33.AutoHeight = false;
            this.repositoryItemLookUpEdit33.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit33.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit33.Name = "repositoryItemLookUpEdit33";
            this.repositoryItemLookUpEdit33.NullText = "";
            this.repositoryItemLookUpEdit33.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit34
            // 
            this.repositoryItemLookUpEdit34.AutoHeight = false;
            this.repositoryItemLookUpEdit34.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit34.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit34.DisplayMember = "Description";
            this.repositoryItemLookUpEdit34.Name = "repositoryItemLookUpEdit34";
            this.repositoryItemLookUpEdit34.NullText = "";
            this.repositoryItemLookUpEdit34.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit26
            // 
            this.repositoryItemLookUpEdit26.AutoHeight = false;
            this.repositoryItemLookUpEdit26.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit26.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit26.DisplayMember = "Description";
            this.repositoryItemLookUpEdit26.Name = "repositoryItemLookUpEdit26";
            this.repositoryItemLookUpEdit26.NullText = "";
            this.repositoryItemLookUpEdit26.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit27
            // 
            this.repositoryItemLookUpEdit27.AutoHeight = false;
            this.repositoryItemLookUpEdit27.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit27.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit27.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit27.DropDownRows = 15;
            this.repositoryItemLookUpEdit27.Name = "repositoryItemLookUpEdit27";
            this.repositoryItemLookUpEdit27.NullText = "";
            this.repositoryItemLookUpEdit27.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit25
            // 
            this.repositoryItemLookUpEdit25.AutoHeight = false;
            this.repositoryItemLookUpEdit25.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit25.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit25.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit25.DropDownRows = 20;
            this.repositoryItemLookUpEdit25.Name = "repositoryItemLookUpEdit25";
            this.repositoryItemLookUpEdit25.NullText = "";
            this.repositoryItemLookUpEdit25.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit28
            // 
            this.repositoryItemLookUpEdit28.AutoHeight = false;
            this.repositoryItemLookUpEdit28.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit28.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit28.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit28.DropDownRows = 20;
            this.repositoryItemLookUpEdit28.Name = "repositoryItemLookUpEdit28";
            this.repositoryItemLookUpEdit28.NullText = "";
            this.repositoryItemLookUpEdit28.ValueMember = "ID";
            // 
            // lupEquipUsed
            // 
            this.lupEquipUsed.AutoHeight = false;
            this.lupEquipUsed.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipUsed.Name = "lupEquipUsed";
            // 
            // lupMaterial
            // 
            this.lupMaterial.AutoHeight = false;
            this.lupMaterial.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupMaterial.DisplayMember = "Description";
            this.lupMaterial.Name = "lupMaterial";
            this.lupMaterial.ValueMember = "ID";
            // 
            // xtabTimeActivities
            // 
            this.xtabTimeActivities.Controls.Add(this.xdgTSActivities);
            this.xtabTimeActivities.Name = "xtabTimeActivities";
            this.xtabTimeActivities.Size = new System.Drawing.Size(976, 327);
            this.xtabTimeActivities.Text = "T/S Activities";
            // 
            // xdgTSActivities
            // 
            this.xdgTSActivities.DataSource = this.bsTSActivities;
            this.xdgTSActivities.Dock = System.Windows.Forms.DockStyle.Fill;
        }
        #endregion

    }
}
