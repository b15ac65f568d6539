namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment
    {
        private void InitializeComponentPart11()
        {
            // 
            // gvwApprovedParts
            // 
            this.gvwApprovedParts.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwApprovedParts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(253)))), ((int)(((byte)(246)))));
            this.gvwApprovedParts.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwApprovedParts.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwApprovedParts.Appearance.Preview.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.Preview.Options.UseFont = true;
            this.gvwApprovedParts.Appearance.Preview.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwApprovedParts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwApprovedParts.Appearance.Row.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.Row.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwApprovedParts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwApprovedParts.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwApprovedParts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.gvwApprovedParts.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwApprovedParts.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwApprovedParts.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwApprovedParts.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwApprovedParts.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwApprovedParts.ColumnPanelRowHeight = 40;
            this.gvwApprovedParts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID9,
            this.colStockItemID,
            this.colEquipmentID1});
            this.gvwApprovedParts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwApprovedParts.GridControl = this.xdgApprovedParts;
            this.gvwApprovedParts.GroupFormat = "[#image]{1} {2}";
            this.gvwApprovedParts.Name = "gvwApprovedParts";
            this.gvwApprovedParts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwApprovedParts.OptionsBehavior.Editable = false;
            this.gvwApprovedParts.OptionsView.ColumnAutoWidth = false;
            this.gvwApprovedParts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwApprovedParts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwApprovedParts.OptionsView.ShowFooter = true;
            this.gvwApprovedParts.OptionsView.ShowGroupPanel = false;
            this.gvwApprovedParts.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
			new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colStockItemID, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gvwApprovedParts.DoubleClick += new System.EventHandler(this.gvwApprovedParts_DoubleClick);
            // 
            // colID9
            // 
            this.colID9.FieldName = "ID";
            this.colID9.Name = "colID9";
            // 
            // colStockItemID
            // 
            this.colStockItemID.ColumnEdit = this.lupStockItems;
            this.colStockItemID.FieldName = "StockItemID";
            this.colStockItemID.Name = "colStockItemID";
            this.colStockItemID.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "StockItemID", "{0}")});
            this.colStockItemID.Visible = true;
            this.colStockItemID.VisibleIndex = 0;
            this.colStockItemID.Width = 480;
            // 
            // lupStockItems
            // 
            this.lupStockItems.AutoHeight = false;
            this.lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockItems.DataSource = this.bsStockItems;
            this.lupStockItems.DisplayMember = "Description";
            this.lupStockItems.DropDownRows = 40;
            this.lupStockItems.Name = "lupStockItems";
            this.lupStockItems.NullText = "";
            this.lupStockItems.ValueMember = "ID";
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // colEquipmentID1
            // 
            this.colEquipmentID1.FieldName = "EquipmentID";
            this.colEquipmentID1.Name = "colEquipmentID1";
            // 
            // repositoryItemLookUpEdit45
            // 
            this.repositoryItemLookUpEdit45.AutoHeight = false;
            this.repositoryItemLookUpEdit45.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit45.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit45.DisplayMember = "Name";
            this.repositoryItemLookUpEdit45.Name = "repositoryItemLookUpEdit45";
            this.repositoryItemLookUpEdit45.NullText = "";
            this.repositoryItemLookUpEdit45.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit46
            // 
            this.repositoryItemLookUpEdit46.AutoHeight = false;
            this.repositoryItemLookUpEdit46.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit46.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit46.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit46.DropDownRows = 20;
            this.repositoryItemLookUpEdit46.Name = "repositoryItemLookUpEdit46";
            this.repositoryItemLookUpEdit46.NullText = "";
            this.repositoryItemLookUpEdit46.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit47
            // 
            this.repositoryItemLookUpEdit47.AutoHeight = false;
            this.repositoryItemLookUpEdit47.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit47.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit47.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit47.Name = "repositoryItemLookUpEdit47";
            this.repositoryItemLookUpEdit47.NullText = "";
            this.repositoryItemLookUpEdit47.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit48
            // 
            this.repositoryItemLookUpEdit48.AutoHeight = false;
            this.repositoryItemLookUpEdit48.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit48.DisplayMember = "Name";
            this.repositoryItemLookUpEdit48.Name = "repositoryItemLookUpEdit48";
            this.repositoryItemLookUpEdit48.NullText = "";
            this.repositoryItemLookUpEdit48.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit49
            // 
            this.repositoryItemLookUpEdit49.AutoHeight = false;
            this.repositoryItemLookUpEdit49.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit49.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit49.Name = "repositoryItemLookUpEdit49";
            this.repositoryItemLookUpEdit49.NullText = "";
            this.repositoryItemLookUpEdit49.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit50
            // 
            this.repositoryItemLookUpEdit50.AutoHeight = false;
            this.repositoryItemLookUpEdit50.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit50.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit50.DisplayMember = "Description";
            this.repositoryItemLookUpEdit50.Name = "repositoryItemLookUpEdit50";
            this.repositoryItemLookUpEdit50.NullText = "";
            this.repositoryItemLookUpEdit50.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit51
            // 
            this.repositoryItemLookUpEdit51.AutoHeight = false;
            this.repositoryItemLookUpEdit51.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit51.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit51.DisplayMember = "Description";
            this.repositoryItemLookUpEdit51.Name = "repositoryItemLookUpEdit51";
            this.repositoryItemLookUpEdit51.NullText = "";
            this.repositoryItemLookUpEdit51.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit52
            // 
            this.repositoryItemLookUpEdit52.AutoHeight = false;
            this.repositoryItemLookUpEdit52.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit52.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit52.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit52.DropDownRows = 15;
            this.repositoryItemLookUpEdit52.Name = "repositoryItemLookUpEdit52";
            this.repositoryItemLookUpEdit52.NullText = "";
            this.repositoryItemLookUpEdit52.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit53
            // 
            this.repositoryItemLookUpEdit53.AutoHeight = false;
            this.repositoryItemLookUpEdit53.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit53.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit53.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit53.DropDownRows = 20;
            this.repositoryItemLookUpEdit53.Name = "repositoryItemLookUpEdit53";
            this.repositoryItemLookUpEdit53.NullText = "";
            this.repositoryItemLookUpEdit53.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit54
            // 
            this.repositoryItemLookUpEdit54.AutoHeight = false;
            this.repositoryItemLookUpEdit54.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit54.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit54.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit54.DropDownRows = 20;
            this.repositoryItemLookUpEdit54.Name = "repositoryItemLookUpEdit54";
            this.repositoryItemLookUpEdit54.NullText = "";
            this.repositoryItemLookUpEdit54.ValueMember = "ID";
            // 
            // xtabPurchaseOrders
            // 
            this.xtabPurchaseOrders.Controls.Add(this.xdgPurchaseOrders);
            this.xtabPurchaseOrders.Name = "xtabPurchaseOrders";
            this.xtabPurchaseOrders.Size = new System.Drawing.Size(976, 327);
            this.xtabPurchaseOrders.Text = "Purchase Orders";
            // 
            // xdgPurchaseOrders
            // 
            this.xdgPurchaseOrders.DataSource = this.bsPurchaseOrders;
            this.xdgPurchaseOrders.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgPurchaseOrders.Location = new System.Drawing.Point(0, 0);
            this.xdgPurchaseOrders.MainView = this.gvwPurchaseOrders;
            this.xdgPurchaseOrders.MenuManager = this.barManager;
            this.xdgPurchaseOrders.Name = "xdgPurchaseOrders";
            this.xdgPurchaseOrders.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit39,
            this.repositoryItemLookUpEdit40,
            this.repositoryItemLookUpEdit41,
            this.repositoryItemLookUpEdit42,
            this.repositoryItemLookUpEdit43,
            this.repositoryItemLookUpEdit44,
            this.repositoryItemLookUpEdit36,
            this.repositoryItemLookUpEdit37,
            this.repositoryItemLookUpEdit35,
            this.repositoryItemLookUpEdit38,
            this.lupSupplier,
            this.lupFreightBy});
            this.xdgPurchaseOrders.Size = new System.Drawing.Size(976, 327);
            this.xdgPurchaseOrders.TabIndex = 1;
            this.xdgPurchaseOrders.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwPurchaseOrders});
            // 
            // bsPurchaseOrders
            // 
            this.bsPurchaseOrders.DataSource = typeof(NorlaVio.BusinessEntities.PurchaseOrder);
            // 
            // gvwPurchaseOrders
            // 
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(220)))), ((int)(((byte)(184)))));
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwPurchaseOrders.Appearance.Empty.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
            this.gvwPurchaseOrders.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwPurchaseOrders.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
            this.gvwPurchaseOrders.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseFont = true;
            this.gvwPurchaseOrders.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(199)))), ((int)(((byte)(147)))));
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(16)))), ((int)(((byte)(109)))), ((int)(((byte)(57)))));
            this.gvwPurchaseOrders.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwPurchaseOrders.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(32)))), ((int)(((byte)(135)))), ((int)(((byte)(100)))));
            this.gvwPurchaseOrders.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwPurchaseOrders.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(146)))), ((int)(((byte)(239)))), ((int)(((byte)(187)))));
            this.gvwPurchaseOrders.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwPurchaseOrders.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
            this.gvwPurchaseOrders.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwPurchaseOrders.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
            this.gvwPurchaseOrders.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwPurchaseOrders.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.gvwPurchaseOrders.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwPurchaseOrders.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
            this.gvwPurchaseOrders.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
            this.gvwPurchaseOrders.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseFont = true;
            this.gvwPurchaseOrders.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwPurchaseOrders.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
            this.gvwPurchaseOrders.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
            this.gvwPurchaseOrders.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.gvwPurchaseOrders.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwPurchaseOrders.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.OddRow.Options.UseFont = true;
            this.gvwPurchaseOrders.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(200)))));
            this.gvwPurchaseOrders.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
            this.gvwPurchaseOrders.Appearance.Preview.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.Preview.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwPurchaseOrders.Appearance.Row.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.Row.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
            this.gvwPurchaseOrders.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(149)))), ((int)(((byte)(97)))));
            this.gvwPurchaseOrders.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwPurchaseOrders.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwPurchaseOrders.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
            this.gvwPurchaseOrders.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwPurchaseOrders.ColumnPanelRowHeight = 35;
            this.gvwPurchaseOrders.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID7,
            this.colOrderDate,
            this.colOrderTotal,
            this.colOrderGST,
            this.colDeliveryDate,
            this.colSupplierID,
            this.colPaymentTerms,
            this.colFreightCost,
            this.colFreightBy,
            this.colPOCompleted});
            this.gvwPurchaseOrders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwPurchaseOrders.GridControl = this.xdgPurchaseOrders;
            this.gvwPurchaseOrders.GroupFormat = "[#image]{1} {2}";
            this.gvwPurchaseOrders.Name = "gvwPurchaseOrders";
            this.gvwPurchaseOrders.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwPurchaseOrders.OptionsBehavior.Editable = false;
            this.gvwPurchaseOrders.OptionsView.ColumnAutoWidth = false;
            this.gvwPurchaseOrders.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwPurchaseOrders.OptionsView.EnableAppearanceOddRow = true;
            this.gvwPurchaseOrders.OptionsView.ShowFooter = true;
            this.gvwPurchaseOrders.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
			new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colOrderDate, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwPurchaseOrders.DoubleClick += new System.EventHandler(this.gvwPurchaseOrders_DoubleClick);
            // 
            // colID7
            // 
            this.colID7.FieldName = "ID";
            this.colID7.Name = "colID7";
            this.colID7.Visible = true;
            this.colID7.VisibleIndex = 9;
            this.colID7.Width = 47;
            // 
            // colOrderDate
            // 
            this.colOrderDate.FieldName = "OrderDate";
            this.colOrderDate.Name = "colOrderDate";
            this.colOrderDate.Visible = true;
            this.colOrderDate.VisibleIndex = 0;
            this.colOrderDate.Width = 81;
            // 
            // colOrderTotal
            // 
            this.colOrderTotal.DisplayFormat.FormatString = "{0:c}";
            this.colOrderTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colOrderTotal.FieldName = "OrderTotal";
            this.colOrderTotal.Name = "colOrderTotal";
            this.colOrderTotal.Visible = true;
            this.colOrderTotal.VisibleIndex = 2;
            this.colOrderTotal.Width = 98;
            // 
            // colOrderGST
            // 
            this.colOrderGST.DisplayFormat.FormatString = "{0:c}";
            this.colOrderGST.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colOrderGST.FieldName = "OrderGST";
            this.colOrderGST.Name = "colOrderGST";
            this.colOrderGST.Visible = true;
            this.colOrderGST.VisibleIndex = 3;
            this.colOrderGST.Width = 91;
            // 
            // colDeliveryDate
            // 
            this.colDeliveryDate.FieldName = "DeliveryDate";
            this.colDeliveryDate.Name = "colDeliveryDate";
            this.colDeliveryDate.Visible = true;
            this.colDeliveryDate.VisibleIndex = 5;
            this.colDeliveryDate.Width = 85;
            // 
            // colSupplierID
            // 
            this.colSupplierID.Caption = "Supplier";
            this.colSupplierID.ColumnEdit = this.lupSupplier;
            this.colSupplierID.FieldName = "SupplierID";
            this.colSupplierID.Name = "colSupplierID";
            this.colSupplierID.Visible = true;
            this.colSupplierID.VisibleIndex = 1;
            this.colSupplierID.Width = 150;
            // 
            // lupSupplier
            // 
            this.lupSupplier.AutoHeight = false;
            this.lupSupplier.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupplier.DataSource = this.bsSuppliers;
            this.lupSupplier.DisplayMember = "SupplierName";
            this.lupSupplier.Name = "lupSupplier";
            this.lupSupplier.NullText = "";
            this.lupSupplier.ValueMember = "ID";
            // 
            // colPaymentTerms
            // 
            this.colPaymentTerms.FieldName = "PaymentTerms";
            this.colPaymentTerms.Name = "colPaymentTerms";
            this.colPaymentTerms.Visible = true;
            this.colPaymentTerms.VisibleIndex = 6;
            // 
            // colFreightCost
            // 
            this.colFreightCost.DisplayFormat.FormatString = "{0:c}";
            this.colFreightCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colFreightCost.FieldName = "FreightCost";
            this.colFreightCost.Name = "colFreightCost";
            this.colFreightCost.Visible = true;
            this.colFreightCost.VisibleIndex = 4;
            this.colFreightCost.Width = 88;
            // 
            // colFreightBy
            // 
            this.colFreightBy.ColumnEdit = this.lupFreightBy;
            this.colFreightBy.FieldName = "FreightBy";
            this.colFreightBy.Name = "colFreightBy";
            this.colFreightBy.Visible = true;
            this.colFreightBy.VisibleIndex = 7;
            // 
            // lupFreightBy
            // 
            this.lupFreightBy.AutoHeight = false;
            this.lupFreightBy.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupFreightBy.DataSource = this.bsCouriers;
            this.lupFreightBy.DisplayMember = "CourierName";
            this.lupFreightBy.Name = "lupFreightBy";
            this.lupFreightBy.ValueMember = "ID";
            // 
            // bsCouriers
            // 
            this.bsCouriers.DataSource = typeof(NorlaVio.BusinessEntities.Courier);
            // 
            // colPOCompleted
            // 
            this.colPOCompleted.FieldName = "POCompleted";
            this.colPOCompleted.Name = "colPOCompleted";
            this.colPOCompleted.Visible = true;
            this.colPOCompleted.VisibleIndex = 8;
            this.colPOCompleted.Width = 64;
            // 
            // repositoryItemLookUpEdit39
            // 
            this.repositoryItemLookUpEdit39.AutoHeight = false;
            this.repositoryItemLookUpEdit39.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit39.DataSource = this.bsDepartments;
            this.repositoryItemLookUpEdit39.DisplayMember = "Name";
            this.repositoryItemLookUpEdit39.Name = "repositoryItemLookUpEdit39";
            this.repositoryItemLookUpEdit39.NullText = "";
            this.repositoryItemLookUpEdit39.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit40
            // 
            this.repositoryItemLookUpEdit40.AutoHeight = false;
            this.repositoryItemLookUpEdit40.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit40.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit40.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit40.DropDownRows = 20;
            this.repositoryItemLookUpEdit40.Name = "repositoryItemLookUpEdit40";
            this.repositoryItemLookUpEdit40.NullText = "";
            this.repositoryItemLookUpEdit40.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit41
            // 
            this.repositoryItemLookUpEdit41.AutoHeight = false;
            this.repositoryItemLookUpEdit41.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit41.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit41.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit41.Name = "repositoryItemLookUpEdit41";
            this.repositoryItemLookUpEdit41.NullText = "";
            this.repositoryItemLookUpEdit41.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit42
            // 
            this.repositoryItemLookUpEdit42.AutoHeight = false;
            this.repositoryItemLookUpEdit42.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit42.DisplayMember = "Name";
            this.repositoryItemLookUpEdit42.Name = "repositoryItemLookUpEdit42";
            this.repositoryItemLookUpEdit42.NullText = "";
            this.repositoryItemLookUpEdit42.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit43
            // 
            this.repositoryItemLookUpEdit43.AutoHeight = false;
            this.repositoryItemLookUpEdit43.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit43.DisplayMember = "ShiftName";
            this.repositoryItemLookUpEdit43.Name = "repositoryItemLookUpEdit43";
            this.repositoryItemLookUpEdit43.NullText = "";
            this.repositoryItemLookUpEdit43.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit44
            // 
            this.repositoryItemLookUpEdit44.AutoHeight = false;
            this.repositoryItemLookUpEdit44.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit44.DataSource = this.bsEquipmentTypes;
            this.repositoryItemLookUpEdit44.DisplayMember = "Description";
            this.repositoryItemLookUpEdit44.Name = "repositoryItemLookUpEdit44";
            this.repositoryItemLookUpEdit44.NullText = "";
            this.repositoryItemLookUpEdit44.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit36
            // 
            this.repositoryItemLookUpEdit36.AutoHeight = false;
            this.repositoryItemLookUpEdit36.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit36.DataSource = this.bsJobTypes;
            this.repositoryItemLookUpEdit36.DisplayMember = "Description";
            this.repositoryItemLookUpEdit36.Name = "repositoryItemLookUpEdit36";
            this.repositoryItemLookUpEdit36.NullText = "";
            this.repositoryItemLookUpEdit36.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit37
            // 
            this.repositoryItemLookUpEdit37.AutoHeight = false;
            this.repositoryItemLookUpEdit37.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit37.DataSource = this.bsJobStatus;
            this.repositoryItemLookUpEdit37.DisplayMember = "JobStatus";
            this.repositoryItemLookUpEdit37.DropDownRows = 15;
            this.repositoryItemLookUpEdit37.Name = "repositoryItemLookUpEdit37";
            this.repositoryItemLookUpEdit37.NullText = "";
            this.repositoryItemLookUpEdit37.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit35
            // 
            this.repositoryItemLookUpEdit35.AutoHeight = false;
            this.repositoryItemLookUpEdit35.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit35.DataSource = this.bsCustomers;
            this.repositoryItemLookUpEdit35.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit35.DropDownRows = 20;
            this.repositoryItemLookUpEdit35.Name = "repositoryItemLookUpEdit35";
            this.repositoryItemLookUpEdit35.NullText = "";
            this.repositoryItemLookUpEdit35.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit38
            // 
            this.repositoryItemLookUpEdit38.AutoHeight = false;
            this.repositoryItemLookUpEdit38.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit38.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit38.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit38.DropDownRows = 20;
            this.repositoryItemLookUpEdit38.Name = "repositoryItemLookUpEdit38";
            this.repositoryItemLookUpEdit38.NullText = "";
            this.repositoryItemLookUpEdit38.ValueMember = "ID";
            // 
            // xtabChildren
            // 
            this.xtabChildren.Controls.Add(this.xdgChildren);
            this.xtabChildren.Name = "xtabChildren";
            this.xtabChildren.Size = new System.Drawing.Size(976, 327);
            this.xtabChildren.Text = "Related";
            // 
            // xdgChildren
            // 
            this.xdgChildren.DataSource = this.bsChildren;
            this.xdgChildren.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgChildren.Location = new System.Drawing.Point(0, 0);
            this.xdgChildren.MainView = this.gvwChildren;
            this.xdgChildren.MenuManager = this.barManager;
            this.xdgChildren.Name = "xdgChildren";
            this.xdgChildren.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lookStatus,
            this.lookType,
            this.lookLocs,
            this.lookDepts,
            this.lookOwners,
            this.lupCategory});
            this.xdgChildren.Size = new System.Drawing.Size(976, 327);
            this.xdgChildren.TabIndex = 11;
            this.xdgChildren.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwChildren});
            // 
            // bsChildren
            // 
            this.bsChildren.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // gvwChildren
            // 
            this.gvwChildren.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwChildren.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwChildren.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwChildren.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwChildren.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwChildren.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwChildren.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwChildren.Appearance.Empty.Options.UseBackColor = true;
            this.gvwChildren.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwChildren.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwChildren.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwChildren.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.FilterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwChildren.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwChildren.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwChildren.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwChildren.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwChildren.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwChildren.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwChildren.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwChildren.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwChildren.Appearance.GroupButton.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwChildren.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwChildren.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwChildren.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwChildren.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwChildren.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwChildren.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwChildren.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwChildren.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwChildren.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwChildren.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            this.gvwChildren.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwChildren.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwChildren.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwChildren.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwChildren.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwChildren.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwChildren.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwChildren.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwChildren.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwChildren.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwChildren.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(93)))), ((int)(((byte)(158)))), ((int)(((byte)(64)))));
            this.gvwChildren.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwChildren.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwChildren.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwChildren.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwChildren.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwChildren.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwChildren.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwChildren.Appearance.OddRow.Options.UseBackColor = true;
        }
    }
}
