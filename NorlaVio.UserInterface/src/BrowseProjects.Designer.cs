namespace NorlaVio.UserInterface
{
    partial class BrowseProjects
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BrowseProjects));
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.colPOValue = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStatus = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjectStatus = new System.Windows.Forms.BindingSource();
            this.colTotalTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsProjects = new System.Windows.Forms.BindingSource();
            this.barManager = new DevExpress.XtraBars.BarManager();
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnGlobalCMS = new DevExpress.XtraBars.BarButtonItem();
            this.mnuReports = new DevExpress.XtraBars.BarSubItem();
            this.btnCMS = new DevExpress.XtraBars.BarButtonItem();
            this.btnBillingSS = new DevExpress.XtraBars.BarButtonItem();
            this.btnBillingRPT = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource();
            this.barViewOpenOnly = new DevExpress.XtraBars.BarEditItem();
            this.chkViewOpenOnly = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.btnProjectsRegister = new DevExpress.XtraBars.BarButtonItem();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProjectNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDateRaised = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupClients = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsClients = new System.Windows.Forms.BindingSource();
            this.colContactName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupContacts = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsContacts = new System.Windows.Forms.BindingSource();
            this.colPurchaseOrder = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPODate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupervisor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSupervisor = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource();
            this.colTargetCompletion = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFinishDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLabourTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaterialsTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOldProjectNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsTypes = new System.Windows.Forms.BindingSource();
            this.colStore = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStores = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStoreLocations = new System.Windows.Forms.BindingSource();
            this.colProjectName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem();
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink();
            ((System.ComponentModel.ISupportInitialize)(this.lupStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkViewOpenOnly)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisor)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStores)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStoreLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).BeginInit();
            this.SuspendLayout();
            // 
            // colPOValue
            // 
            this.colPOValue.Caption = "Purchase Order Value";
            this.colPOValue.DisplayFormat.FormatString = "{0:c}";
            this.colPOValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colPOValue.FieldName = "POValue";
            this.colPOValue.Name = "colPOValue";
            this.colPOValue.Width = 81;
            // 
            // colStatus
            // 
            this.colStatus.Caption = "Status";
            this.colStatus.ColumnEdit = this.lupStatus;
            this.colStatus.FieldName = "Status";
            this.colStatus.Name = "colStatus";
            this.colStatus.Visible = true;
            this.colStatus.VisibleIndex = 5;
            this.colStatus.Width = 118;
            // 
            // lupStatus
            // 
            this.lupStatus.AutoHeight = false;
            this.lupStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStatus.DataSource = this.bsProjectStatus;
            this.lupStatus.DisplayMember = "Description";
            this.lupStatus.DropDownRows = 10;
            this.lupStatus.Name = "lupStatus";
            this.lupStatus.NullText = "";
            this.lupStatus.ValueMember = "ID";
            // 
            // bsProjectStatus
            // 
            this.bsProjectStatus.DataSource = typeof(NorlaVio.BusinessEntities.ProjectStatus);
            // 
            // colTotalTotal
            // 
            this.colTotalTotal.Caption = "Total";
            this.colTotalTotal.DisplayFormat.FormatString = "{0:c}";
            this.colTotalTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colTotalTotal.FieldName = "colTotalTotal";
            this.colTotalTotal.Name = "colTotalTotal";
            this.colTotalTotal.UnboundExpression = "[LabourTotal] + [EquipTotal] + [MaterialsTotal]";
            this.colTotalTotal.UnboundType = DevExpress.Data.UnboundColumnType.Decimal;
            this.colTotalTotal.Visible = true;
            this.colTotalTotal.VisibleIndex = 9;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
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
            this.btnClose,
            this.barLayout,
            this.btnGlobalCMS,
            this.barViewOpenOnly,
            this.mnuReports,
            this.btnCMS,
            this.btnBillingRPT,
            this.btnBillingSS,
            this.btnProjectsRegister,
            this.btnPrint});
            this.barManager.MaxItemId = 15;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr,
            this.chkViewOpenOnly});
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
            new DevExpress.XtraBars.LinkPersistInfo(this.btnGlobalCMS),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReports),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, "", true, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barViewOpenOnly, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.R));
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.N));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.D));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 14;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnGlobalCMS
            // 
            this.btnGlobalCMS.Caption = "GlobalCMS";
            this.btnGlobalCMS.Glyph = global::NorlaVio.UserInterface.Properties.Resources.CMS241;
            this.btnGlobalCMS.Id = 7;
            this.btnGlobalCMS.Name = "btnGlobalCMS";
            toolTipTitleItem1.Text = "Global CMS";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Creates the global CMS spread sheet covering ALL equipment, employees, certifications, etc.";
            toolTipTitleItem2.LeftIndent = 6;
            toolTipTitleItem2.Text = "Open an individual project to create a CMS for that project only.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            superToolTip1.Items.Add(toolTipSeparatorItem1);
            superToolTip1.Items.Add(toolTipTitleItem2);
            this.btnGlobalCMS.SuperTip = superToolTip1;
            this.btnGlobalCMS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnGlobalCMS_ItemClick);
            // 
            // mnuReports
            // 
            this.mnuReports.Caption = "Reports";
            this.mnuReports.Id = 9;
            this.mnuReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCMS),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBillingSS, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBillingRPT)});
            this.mnuReports.Name = "mnuReports";
            // 
            // btnCMS
            // 
            this.btnCMS.Caption = "Global CMS S/S";
            this.btnCMS.Id = 10;
            this.btnCMS.Name = "btnCMS";
            this.btnCMS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnGlobalCMS_ItemClick);
            // 
            // btnBillingSS
            // 
            this.btnBillingSS.Caption = "Billing S/S";
            this.btnBillingSS.Id = 12;
            this.btnBillingSS.Name = "btnBillingSS";
            this.btnBillingSS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBillingSS_ItemClick);
            // 
            // btnBillingRPT
            // 
            this.btnBillingRPT.Caption = "Monthly Billing Report";
            this.btnBillingRPT.Id = 11;
            this.btnBillingRPT.Name = "btnBillingRPT";
            this.btnBillingRPT.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnBillingRPT.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBillingRPT_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 210;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, ((System.Drawing.Image)(resources.GetObject("barFilterMgr.Buttons"))), new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Name15", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutName", 200, "Layout Name")});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            // 
            // bsLayouts
            // 
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // barViewOpenOnly
            // 
            this.barViewOpenOnly.Caption = "View Open Only";
            this.barViewOpenOnly.Edit = this.chkViewOpenOnly;
            this.barViewOpenOnly.EditValue = true;
            this.barViewOpenOnly.Id = 8;
            this.barViewOpenOnly.Name = "barViewOpenOnly";
            this.barViewOpenOnly.Width = 20;
            // 
            // chkViewOpenOnly
            // 
            this.chkViewOpenOnly.AutoHeight = false;
            this.chkViewOpenOnly.Caption = "Check";
            this.chkViewOpenOnly.Name = "chkViewOpenOnly";
            this.chkViewOpenOnly.CheckedChanged += new System.EventHandler(this.chkViewOpenOnly_CheckedChanged);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.X));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(868, 40);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 598);
            this.barDockControlBottom.Size = new System.Drawing.Size(868, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 40);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 558);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(868, 40);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 558);
            // 
            // btnProjectsRegister
            // 
            this.btnProjectsRegister.Caption = "Projects Register";
            this.btnProjectsRegister.Id = 13;
            this.btnProjectsRegister.Name = "btnProjectsRegister";
            this.btnProjectsRegister.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnProjectsRegister_ItemClick);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsProjects;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupClients,
            this.lupContacts,
            this.lupSupervisor,
            this.lupStatus,
            this.lupTypes,
            this.lupStores});
            this.xdg.Size = new System.Drawing.Size(868, 558);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(210)))), ((int)(((byte)(205)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvw.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseFont = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(90)))), ((int)(((byte)(154)))));
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(0)))), ((int)(((byte)(64)))));
            this.gvw.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(18)))), ((int)(((byte)(58)))), ((int)(((byte)(50)))));
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedCell.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Purple;
            this.gvw.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.Options.UseFont = true;
            this.gvw.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvw.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Lime;
            this.gvw.Appearance.FocusedRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FocusedRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseFont = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.FooterPanel.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseFont = true;
            this.gvw.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(186)))), ((int)(((byte)(178)))));
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(186)))), ((int)(((byte)(178)))));
            this.gvw.Appearance.GroupFooter.Font = new System.Drawing.Font("Times New Roman", 8F);
            this.gvw.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseFont = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(0)))), ((int)(((byte)(64)))));
            this.gvw.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Font = new System.Drawing.Font("Times New Roman", 10F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseFont = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvw.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(8)))));
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseFont = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.HeaderPanel.Font = new System.Drawing.Font("Times New Roman", 10F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(200)))), ((int)(((byte)(216)))), ((int)(((byte)(216)))));
            this.gvw.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.OddRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.Options.UseFont = true;
            this.gvw.Appearance.OddRow.Options.UseForeColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(204)))), ((int)(((byte)(236)))), ((int)(((byte)(228)))));
            this.gvw.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.Preview.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseFont = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Row.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseFont = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(138)))), ((int)(((byte)(130)))));
            this.gvw.Appearance.SelectedRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseFont = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.TopNewRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.TopNewRow.Options.UseFont = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 40;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colProjectNum,
            this.colDateRaised,
            this.colDescription,
            this.colClientID,
            this.colContactName,
            this.colPurchaseOrder,
            this.colPOValue,
            this.colPODate,
            this.colSupervisor,
            this.colTargetCompletion,
            this.colFinishDate,
            this.colLabourTotal,
            this.colEquipTotal,
            this.colMaterialsTotal,
            this.colTotalTotal,
            this.colOldProjectNum,
            this.colStatus,
            this.colType,
            this.colStore,
            this.colProjectName});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsFilter.UseNewCustomFilterDialog = true;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colProjectNum, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.CustomFilterDialog += new DevExpress.XtraGrid.Views.Grid.CustomFilterDialogEventHandler(this.gvw_CustomFilterDialog);
            this.gvw.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 39;
            // 
            // colProjectNum
            // 
            this.colProjectNum.Caption = "Project";
            this.colProjectNum.FieldName = "ProjectNum";
            this.colProjectNum.Name = "colProjectNum";
            this.colProjectNum.Visible = true;
            this.colProjectNum.VisibleIndex = 0;
            this.colProjectNum.Width = 73;
            // 
            // colDateRaised
            // 
            this.colDateRaised.Caption = "Date Raised";
            this.colDateRaised.FieldName = "DateRaised";
            this.colDateRaised.Name = "colDateRaised";
            this.colDateRaised.Width = 71;
            // 
            // colDescription
            // 
            this.colDescription.Caption = "Description";
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Description", "{0}")});
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 4;
            this.colDescription.Width = 260;
            // 
            // colClientID
            // 
            this.colClientID.Caption = "Client";
            this.colClientID.ColumnEdit = this.lupClients;
            this.colClientID.FieldName = "ClientID";
            this.colClientID.Name = "colClientID";
            this.colClientID.Visible = true;
            this.colClientID.VisibleIndex = 2;
            this.colClientID.Width = 194;
            // 
            // lupClients
            // 
            this.lupClients.AutoHeight = false;
            this.lupClients.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupClients.DataSource = this.bsClients;
            this.lupClients.DisplayMember = "MainName";
            this.lupClients.Name = "lupClients";
            this.lupClients.ValueMember = "ID";
            // 
            // bsClients
            // 
            this.bsClients.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // colContactName
            // 
            this.colContactName.Caption = "Contact";
            this.colContactName.ColumnEdit = this.lupContacts;
            this.colContactName.FieldName = "ContactName";
            this.colContactName.Name = "colContactName";
            this.colContactName.Visible = true;
            this.colContactName.VisibleIndex = 3;
            this.colContactName.Width = 100;
            // 
            // lupContacts
            // 
            this.lupContacts.AutoHeight = false;
            this.lupContacts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupContacts.DataSource = this.bsContacts;
            this.lupContacts.DisplayMember = "AKA";
            this.lupContacts.DropDownRows = 15;
            this.lupContacts.Name = "lupContacts";
            this.lupContacts.ValueMember = "ID";
            // 
            // bsContacts
            // 
            this.bsContacts.DataSource = typeof(NorlaVio.BusinessEntities.Contact);
            // 
            // colPurchaseOrder
            // 
            this.colPurchaseOrder.Caption = "Purchase Order";
            this.colPurchaseOrder.FieldName = "PurchaseOrder";
            this.colPurchaseOrder.Name = "colPurchaseOrder";
            this.colPurchaseOrder.Width = 66;
            // 
            // colPODate
            // 
            this.colPODate.Caption = "Purchase Order Date";
            this.colPODate.FieldName = "PODate";
            this.colPODate.Name = "colPODate";
            this.colPODate.Width = 85;
            // 
            // colSupervisor
            // 
            this.colSupervisor.Caption = "Supervisor";
            this.colSupervisor.ColumnEdit = this.lupSupervisor;
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.Visible = true;
            this.colSupervisor.VisibleIndex = 8;
            this.colSupervisor.Width = 98;
            // 
            // lupSupervisor
            // 
            this.lupSupervisor.AutoHeight = false;
            this.lupSupervisor.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupervisor.DataSource = this.bsEmployees;
            this.lupSupervisor.DisplayMember = "FullName";
            this.lupSupervisor.Name = "lupSupervisor";
            this.lupSupervisor.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colTargetCompletion
            // 
            this.colTargetCompletion.Caption = "Target Completion";
            this.colTargetCompletion.FieldName = "TargetCompletion";
            this.colTargetCompletion.Name = "colTargetCompletion";
            this.colTargetCompletion.Width = 100;
            // 
            // colFinishDate
            // 
            this.colFinishDate.Caption = "Finish Date";
            this.colFinishDate.FieldName = "FinishDate";
            this.colFinishDate.Name = "colFinishDate";
            this.colFinishDate.Width = 100;
            // 
            // colLabourTotal
            // 
            this.colLabourTotal.Caption = "Labour Total";
            this.colLabourTotal.DisplayFormat.FormatString = "{0:c}";
            this.colLabourTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colLabourTotal.FieldName = "LabourTotal";
            this.colLabourTotal.Name = "colLabourTotal";
            // 
            // colEquipTotal
            // 
            this.colEquipTotal.Caption = "Equip Total";
            this.colEquipTotal.DisplayFormat.FormatString = "{0:c}";
            this.colEquipTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colEquipTotal.FieldName = "EquipTotal";
            this.colEquipTotal.Name = "colEquipTotal";
            this.colEquipTotal.Width = 55;
            // 
            // colMaterialsTotal
            // 
            this.colMaterialsTotal.Caption = "Materials Total";
            this.colMaterialsTotal.DisplayFormat.FormatString = "{0:c}";
            this.colMaterialsTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colMaterialsTotal.FieldName = "MaterialsTotal";
            this.colMaterialsTotal.Name = "colMaterialsTotal";
            this.colMaterialsTotal.Width = 72;
            // 
            // colOldProjectNum
            // 
            this.colOldProjectNum.Caption = "Old #";
            this.colOldProjectNum.FieldName = "OldProjectNum";
            this.colOldProjectNum.Name = "colOldProjectNum";
            // 
            // colType
            // 
            this.colType.Caption = "Type";
            this.colType.ColumnEdit = this.lupTypes;
            this.colType.FieldName = "TypeID";
            this.colType.Name = "colType";
            this.colType.Visible = true;
            this.colType.VisibleIndex = 6;
            // 
            // lupTypes
            // 
            this.lupTypes.AutoHeight = false;
            this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTypes.DataSource = this.bsTypes;
            this.lupTypes.DisplayMember = "TypeCode";
            this.lupTypes.Name = "lupTypes";
            this.lupTypes.NullText = "";
            this.lupTypes.ValueMember = "ID";
            // 
            // bsTypes
            // 
            this.bsTypes.DataSource = typeof(NorlaVio.BusinessEntities.ProjectType);
            // 
            // colStore
            // 
            this.colStore.Caption = "Store";
            this.colStore.ColumnEdit = this.lupStores;
            this.colStore.FieldName = "StoreID";
            this.colStore.Name = "colStore";
            this.colStore.Visible = true;
            this.colStore.VisibleIndex = 7;
            // 
            // lupStores
            // 
            this.lupStores.AutoHeight = false;
            this.lupStores.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStores.DataSource = this.bsStoreLocations;
            this.lupStores.DisplayMember = "Name";
            this.lupStores.DropDownRows = 10;
            this.lupStores.Name = "lupStores";
            this.lupStores.NullText = "";
            this.lupStores.ValueMember = "ID";
            // 
            // bsStoreLocations
            // 
            this.bsStoreLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // colProjectName
            // 
            this.colProjectName.Caption = "Project Name";
            this.colProjectName.FieldName = "ProjectName";
            this.colProjectName.Name = "colProjectName";
            this.colProjectName.Visible = true;
            this.colProjectName.VisibleIndex = 1;
            this.colProjectName.Width = 122;
            // 
            // printingSystem
            // 
            this.printingSystem.Links.AddRange(new object[] {
            this.printableComponentLink});
            // 
            // printableComponentLink
            // 
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.ImageCollection.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("printableComponentLink.ImageCollection.ImageStream")));
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            // 
            // BrowseProjects
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(868, 598);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseProjects";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Browse Projects";
            this.Load += new System.EventHandler(this.BrowseProjects_Load);
            ((System.ComponentModel.ISupportInitialize)(this.lupStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkViewOpenOnly)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsContacts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisor)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStores)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStoreLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDateRaised;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colContactName;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseOrder;
        private DevExpress.XtraGrid.Columns.GridColumn colPOValue;
        private DevExpress.XtraGrid.Columns.GridColumn colPODate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colTargetCompletion;
        private DevExpress.XtraGrid.Columns.GridColumn colFinishDate;
        private System.Windows.Forms.BindingSource bsClients;
        private System.Windows.Forms.BindingSource bsContacts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupClients;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupContacts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupervisor;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private DevExpress.XtraGrid.Columns.GridColumn colLabourTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterialsTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colOldProjectNum;
        private DevExpress.XtraBars.BarButtonItem btnGlobalCMS;
        private DevExpress.XtraGrid.Columns.GridColumn colStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStatus;
        private System.Windows.Forms.BindingSource bsProjectStatus;
        private DevExpress.XtraBars.BarEditItem barViewOpenOnly;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkViewOpenOnly;
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private DevExpress.XtraBars.BarButtonItem btnCMS;
        private DevExpress.XtraBars.BarButtonItem btnBillingSS;
        private DevExpress.XtraBars.BarButtonItem btnBillingRPT;
        private DevExpress.XtraBars.BarButtonItem btnProjectsRegister;
        private DevExpress.XtraGrid.Columns.GridColumn colType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTypes;
        private System.Windows.Forms.BindingSource bsTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colStore;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStores;
        private System.Windows.Forms.BindingSource bsStoreLocations;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectName;
    }
}
