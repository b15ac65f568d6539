namespace NorlaVio.UserInterface
{
    partial class BrowseProjectChargeRates
    {
        private System.ComponentModel.IContainer components = null;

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
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.bsProjectChargeRates = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnCopy = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProjectID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupProjects = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.colRateName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colChargeRate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLinkedCharge = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupChargeRates = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colLinkedQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClient = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupClient = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsClients = new System.Windows.Forms.BindingSource(this.components);
            this.colChargeGroup = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupChargeGrps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsChargeGroups = new System.Windows.Forms.BindingSource(this.components);
            this.lupLinkedQty = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectChargeRates)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeRates)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClient)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeGrps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsChargeGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLinkedQty)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            this.SuspendLayout();
            // 
            // bsProjectChargeRates
            // 
            this.bsProjectChargeRates.DataSource = typeof(NorlaVio.BusinessEntities.ProjectChargeRate);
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
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnRefresh,
            this.btnNew,
            this.btnDelete,
            this.btnPrint,
            this.btnClose,
            this.btnCopy,
            this.barLayout});
            this.barManager.MaxItemId = 9;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr});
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
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.KeyTip, this.btnCopy, "", false, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.Standard, "", ""),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, "", true, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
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
            // btnCopy
            // 
            this.btnCopy.Caption = "Copy";
            this.btnCopy.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Copy16;
            this.btnCopy.Id = 7;
            this.btnCopy.Name = "btnCopy";
            toolTipTitleItem1.Text = "Copy";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Copy Charge Rates for selected project to another project.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.btnCopy.SuperTip = superToolTip1;
            this.btnCopy.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCopy_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 8;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 204;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, global::NorlaVio.UserInterface.Properties.Resources.Save, new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.ValueMember = "ID";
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
            this.barDockControlTop.Size = new System.Drawing.Size(749, 32);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(749, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 32);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 568);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(749, 32);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 568);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsProjectChargeRates;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 32);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupProjects,
            this.lupClient,
            this.lupChargeRates,
            this.lupLinkedQty,
            this.lupChargeGrps});
            this.xdg.Size = new System.Drawing.Size(749, 568);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colProjectID,
            this.colRateName,
            this.colChargeRate,
            this.colLinkedCharge,
            this.colLinkedQty,
            this.colClient,
            this.colChargeGroup});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            // 
            // colProjectID
            // 
            this.colProjectID.Caption = "Project";
            this.colProjectID.ColumnEdit = this.lupProjects;
            this.colProjectID.FieldName = "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Visible = true;
            this.colProjectID.VisibleIndex = 2;
            this.colProjectID.Width = 240;
            // 
            // lupProjects
            // 
            this.lupProjects.AutoHeight = false;
            this.lupProjects.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProjects.DataSource = this.bsProjects;
            this.lupProjects.DisplayMember = "Description";
            this.lupProjects.DropDownRows = 20;
            this.lupProjects.Name = "lupProjects";
            this.lupProjects.NullText = "";
            this.lupProjects.ValueMember = "ID";
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // colRateName
            // 
            this.colRateName.Caption = "Rate Name";
            this.colRateName.FieldName = "RateName";
            this.colRateName.Name = "colRateName";
            this.colRateName.Visible = true;
            this.colRateName.VisibleIndex = 3;
            this.colRateName.Width = 191;
            // 
            // colChargeRate
            // 
            this.colChargeRate.Caption = "Charge Rate";
            this.colChargeRate.DisplayFormat.FormatString = "{0:c}";
            this.colChargeRate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colChargeRate.FieldName = "ChargeRate";
            this.colChargeRate.Name = "colChargeRate";
            this.colChargeRate.Visible = true;
            this.colChargeRate.VisibleIndex = 4;
            this.colChargeRate.Width = 100;
            // 
            // colLinkedCharge
            // 
            this.colLinkedCharge.Caption = "Linked Charge";
            this.colLinkedCharge.ColumnEdit = this.lupChargeRates;
            this.colLinkedCharge.FieldName = "LinkedCharge";
            this.colLinkedCharge.Name = "colLinkedCharge";
            this.colLinkedCharge.Visible = true;
            this.colLinkedCharge.VisibleIndex = 5;
            this.colLinkedCharge.Width = 100;
            // 
            // lupChargeRates
            // 
            this.lupChargeRates.AutoHeight = false;
            this.lupChargeRates.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupChargeRates.DataSource = this.bsProjectChargeRates;
            this.lupChargeRates.DisplayMember = "RateName";
            this.lupChargeRates.Name = "lupChargeRates";
            this.lupChargeRates.NullText = "";
            this.lupChargeRates.ValueMember = "ID";
            // 
            // colLinkedQty
            // 
            this.colLinkedQty.Caption = "Linked Qty";
            this.colLinkedQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colLinkedQty.FieldName = "LinkedQty";
            this.colLinkedQty.Name = "colLinkedQty";
            this.colLinkedQty.Visible = true;
            this.colLinkedQty.VisibleIndex = 6;
            this.colLinkedQty.Width = 100;
            // 
            // colClient
            // 
            this.colClient.Caption = "Client";
            this.colClient.ColumnEdit = this.lupClient;
            this.colClient.FieldName = "ClientID";
            this.colClient.Name = "colClient";
            this.colClient.Visible = true;
            this.colClient.VisibleIndex = 1;
            this.colClient.Width = 144;
            // 
            // lupClient
            // 
            this.lupClient.AutoHeight = false;
            this.lupClient.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupClient.DataSource = this.bsClients;
            this.lupClient.DisplayMember = "MainName";
            this.lupClient.Name = "lupClient";
            this.lupClient.NullText = "";
            this.lupClient.ValueMember = "ID";
            // 
            // bsClients
            // 
            this.bsClients.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // colChargeGroup
            // 
            this.colChargeGroup.Caption = "Charge Group";
            this.colChargeGroup.ColumnEdit = this.lupChargeGrps;
            this.colChargeGroup.FieldName = "ChargeGroup";
            this.colChargeGroup.Name = "colChargeGroup";
            this.colChargeGroup.Visible = true;
            this.colChargeGroup.VisibleIndex = 0;
            // 
            // lupChargeGrps
            // 
            this.lupChargeGrps.AutoHeight = false;
            this.lupChargeGrps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupChargeGrps.DataSource = this.bsChargeGroups;
            this.lupChargeGrps.DisplayMember = "Groupname";
            this.lupChargeGrps.Name = "lupChargeGrps";
            this.lupChargeGrps.NullText = "";
            this.lupChargeGrps.ValueMember = "ID";
            // 
            // bsChargeGroups
            // 
            this.bsChargeGroups.DataSource = typeof(NorlaVio.BusinessEntities.ChargeGroup);
            // 
            // lupLinkedQty
            // 
            this.lupLinkedQty.AutoHeight = false;
            this.lupLinkedQty.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupLinkedQty.DataSource = this.bsProjectChargeRates;
            this.lupLinkedQty.DisplayMember = "LinkedQty";
            this.lupLinkedQty.Name = "lupLinkedQty";
            this.lupLinkedQty.NullText = "";
            this.lupLinkedQty.ValueMember = "ID";
            // 
            // bsLayouts
            // 
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // BrowseProjectChargeRates
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(749, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseProjectChargeRates";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Project Charge Rates";
            this.Load += new System.EventHandler(this.BrowseProjectChargeRates_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectChargeRates)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeRates)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClient)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeGrps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsChargeGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLinkedQty)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            this.ResumeLayout(false);
        }

        private System.Windows.Forms.BindingSource bsProjectChargeRates;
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
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID;
        private DevExpress.XtraGrid.Columns.GridColumn colRateName;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkedCharge;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkedQty;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjects;
        private DevExpress.XtraGrid.Columns.GridColumn colClient;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupClient;
        private System.Windows.Forms.BindingSource bsClients;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupChargeRates;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLinkedQty;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeGroup;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupChargeGrps;
        private System.Windows.Forms.BindingSource bsChargeGroups;
        private DevExpress.XtraBars.BarButtonItem btnCopy;
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
    }
}
