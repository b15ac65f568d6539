namespace NorlaVio.UserInterface
{
    partial class BrowseEquipmentChargeRates
    {
        private System.ComponentModel.IContainer components;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsEquipmentChargeRates = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnSetRates = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colChargeName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colChargingRate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.pbRates = new DevExpress.XtraEditors.ProgressBarControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentChargeRates)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbRates.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsEquipmentChargeRates
            // 
            this.bsEquipmentChargeRates.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentChargeRate);
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnRefresh,
            this.btnNew,
            this.btnDelete,
            this.btnPrint,
            this.btnClose,
            this.btnSetRates});
            this.barManager.MaxItemId = 7;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRefresh),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSetRates),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnSetRates
            // 
            this.btnSetRates.Caption = "Set";
            this.btnSetRates.Glyph = global::NorlaVio.UserInterface.Properties.Resources.money16;
            this.btnSetRates.Id = 6;
            this.btnSetRates.Name = "btnSetRates";
            this.btnSetRates.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSetRates_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(353, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 330);
            this.barDockControlBottom.Size = new System.Drawing.Size(353, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 39);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 291);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(353, 39);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 291);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsEquipmentChargeRates;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 39);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.Size = new System.Drawing.Size(353, 291);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.DarkOrange;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.DarkOrange;
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.DarkOrange;
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.LightSkyBlue;
            this.gvw.Appearance.Empty.BackColor2 = System.Drawing.Color.SkyBlue;
            this.gvw.Appearance.Empty.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.Linen;
            this.gvw.Appearance.EvenRow.BackColor2 = System.Drawing.Color.AntiqueWhite;
            this.gvw.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.DarkOrange;
            this.gvw.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.Orange;
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.RoyalBlue;
            this.gvw.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.Wheat;
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.Wheat;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.Wheat;
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.Wheat;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.RoyalBlue;
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.Wheat;
            this.gvw.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.Orange;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.LightSlateGray;
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.Tan;
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.Khaki;
            this.gvw.Appearance.Preview.BackColor2 = System.Drawing.Color.Cornsilk;
            this.gvw.Appearance.Preview.Font = new System.Drawing.Font("Tahoma", 7.5F);
            this.gvw.Appearance.Preview.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseFont = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.LightSkyBlue;
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.Tan;
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colChargeName,
            this.colChargingRate});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowGroupPanel = false;
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.DisplayFormat.FormatString = "{0:c}";
            this.colID.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            // 
            // colChargeName
            // 
            this.colChargeName.Caption = "Charge Description";
            this.colChargeName.FieldName = "ChargeName";
            this.colChargeName.Name = "colChargeName";
            this.colChargeName.Visible = true;
            this.colChargeName.VisibleIndex = 0;
            this.colChargeName.Width = 234;
            // 
            // colChargingRate
            // 
            this.colChargingRate.Caption = "Charging Rate";
            this.colChargingRate.DisplayFormat.FormatString = "{0:c}";
            this.colChargingRate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colChargingRate.FieldName = "ChargingRate";
            this.colChargingRate.Name = "colChargingRate";
            this.colChargingRate.Visible = true;
            this.colChargingRate.VisibleIndex = 1;
            this.colChargingRate.Width = 100;
            // 
            // pbRates
            // 
            this.pbRates.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.pbRates.Location = new System.Drawing.Point(18, 14);
            this.pbRates.MenuManager = this.barManager;
            this.pbRates.Name = "pbRates";
            this.pbRates.Properties.Appearance.BackColor = System.Drawing.Color.Maroon;
            this.pbRates.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.pbRates.Size = new System.Drawing.Size(317, 18);
            this.pbRates.TabIndex = 16;
            this.pbRates.Visible = false;
            // 
            // BrowseEquipmentChargeRates
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(353, 330);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.pbRates);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.MinimizeBox = false;
            this.Name = "BrowseEquipmentChargeRates";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Asset Charge Rates";
            this.Load += new System.EventHandler(this.BrowseEquipmentChargeRates_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentChargeRates)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pbRates.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.BindingSource bsEquipmentChargeRates;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeName;
        private DevExpress.XtraGrid.Columns.GridColumn colChargingRate;
        private DevExpress.XtraBars.BarButtonItem btnSetRates;
        private DevExpress.XtraEditors.ProgressBarControl pbRates;
    }
}
