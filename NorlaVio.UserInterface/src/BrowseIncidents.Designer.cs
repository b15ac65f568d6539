namespace NorlaVio.UserInterface
{
    partial class BrowseIncidents
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.bsIncidents = new System.Windows.Forms.BindingSource(this.components);
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.barEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentTitle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentDateTime = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPersonReportingIncident = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupervisor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncidentReviewed = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colShift = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPersonID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAssetID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDepartmentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCrewID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInjuryDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInjuryResponse = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInjuryNature = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSiteExperience = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIndustryExperience = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colReportedTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWitness = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOtherWitness = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDrugTest = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAlcoholTest = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAlcoholTestResult = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInjuryType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBodyLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDamageType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDamageResponse = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFollowUpRequired = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDrugTestResult = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.bsAssets = new System.Windows.Forms.BindingSource(this.components);
            this.bsDepts = new System.Windows.Forms.BindingSource(this.components);
            this.bsIncidentType = new System.Windows.Forms.BindingSource(this.components);
            this.bsIncidentCategory = new System.Windows.Forms.BindingSource(this.components);
            this.bsLocation = new System.Windows.Forms.BindingSource(this.components);
            this.bsInjuryNature = new System.Windows.Forms.BindingSource(this.components);
            this.nsInjuryResponse = new System.Windows.Forms.BindingSource(this.components);
            this.bsShift = new System.Windows.Forms.BindingSource(this.components);
            this.lupPeople = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupAssets = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupDepartments = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupLocation = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupShift = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryNature)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.nsInjuryResponse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShift)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPeople)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).BeginInit();
            this.SuspendLayout();
            // 
            // bsIncidents
            // 
            this.bsIncidents.DataSource = typeof(NorlaVio.BusinessEntities.Incident);
            // 
            // bsLayouts
            // 
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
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
            this.barEditItem1,
            this.barLayout});
            this.barManager.MaxItemId = 8;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemTextEdit1,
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
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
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
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 7;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 200;
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, global::NorlaVio.UserInterface.Properties.Resources.Save, new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.PopupWidth = 200;
            this.barFilterMgr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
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
            this.barDockControlTop.Size = new System.Drawing.Size(1014, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 736);
            this.barDockControlBottom.Size = new System.Drawing.Size(1014, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 39);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 697);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1014, 39);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 697);
            // 
            // barEditItem1
            // 
            this.barEditItem1.Caption = "barEditItem1";
            this.barEditItem1.Edit = this.repositoryItemTextEdit1;
            this.barEditItem1.Id = 6;
            this.barEditItem1.Name = "barEditItem1";
            // 
            // repositoryItemTextEdit1
            // 
            this.repositoryItemTextEdit1.AutoHeight = false;
            this.repositoryItemTextEdit1.Name = "repositoryItemTextEdit1";
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsIncidents;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 39);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupPeople,
            this.lupAssets,
            this.lupDepartments,
            this.lupLocation,
            this.lupShift});
            this.xdg.Size = new System.Drawing.Size(1014, 697);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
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
            this.colPersonID,
            this.colClientID,
            this.colAssetID,
            this.colDepartmentID,
            this.colLocationID,
            this.colCrewID,
            this.colInjuryDescription,
            this.colInjuryResponse,
            this.colInjuryNature,
            this.colSiteExperience,
            this.colIndustryExperience,
            this.colReportedTo,
            this.colWitness,
            this.colOtherWitness,
            this.colDrugTest,
            this.colDrugTestResult,
            this.colAlcoholTest,
            this.colAlcoholTestResult,
            this.colInjuryType,
            this.colBodyLocation,
            this.colDamageType,
            this.colDamageResponse,
            this.colFollowUpRequired});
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
            // colIncidentNum
            // 
            this.colIncidentNum.Caption = "Incident Num";
            this.colIncidentNum.FieldName = "IncidentNum";
            this.colIncidentNum.Name = "colIncidentNum";
            this.colIncidentNum.Visible = true;
            this.colIncidentNum.VisibleIndex = 0;
            this.colIncidentNum.Width = 100;
            // 
            // colIncidentTitle
            // 
            this.colIncidentTitle.Caption = "Title";
            this.colIncidentTitle.FieldName = "IncidentTitle";
            this.colIncidentTitle.Name = "colIncidentTitle";
            this.colIncidentTitle.Visible = true;
            this.colIncidentTitle.VisibleIndex = 1;
            this.colIncidentTitle.Width = 100;
            // 
            // colIncidentType
            // 
            this.colIncidentType.Caption = "Type";
            this.colIncidentType.FieldName = "IncidentType";
            this.colIncidentType.Name = "colIncidentType";
            this.colIncidentType.Visible = true;
            this.colIncidentType.VisibleIndex = 2;
            this.colIncidentType.Width = 100;
            // 
            // colIncidentDateTime
            // 
            this.colIncidentDateTime.Caption = "Date/Time";
            this.colIncidentDateTime.FieldName = "IncidentDateTime";
            this.colIncidentDateTime.Name = "colIncidentDateTime";
            this.colIncidentDateTime.Visible = true;
            this.colIncidentDateTime.VisibleIndex = 3;
            this.colIncidentDateTime.Width = 100;
            // 
            // colIncidentLocation
            // 
            this.colIncidentLocation.Caption = "Location";
            this.colIncidentLocation.FieldName = "IncidentLocation";
            this.colIncidentLocation.Name = "colIncidentLocation";
            this.colIncidentLocation.Visible = true;
            this.colIncidentLocation.VisibleIndex = 4;
            this.colIncidentLocation.Width = 100;
            // 
            // colIncidentStatus
            // 
            this.colIncidentStatus.Caption = "Status";
            this.colIncidentStatus.FieldName = "IncidentStatus";
            this.colIncidentStatus.Name = "colIncidentStatus";
            this.colIncidentStatus.Visible = true;
            this.colIncidentStatus.VisibleIndex = 5;
            this.colIncidentStatus.Width = 100;
            // 
            // colIncidentCategory
            // 
            this.colIncidentCategory.Caption = "Category";
            this.colIncidentCategory.FieldName = "IncidentCategory";
            this.colIncidentCategory.Name = "colIncidentCategory";
            this.colIncidentCategory.Visible = true;
            this.colIncidentCategory.VisibleIndex = 6;
            this.colIncidentCategory.Width = 100;
            // 
            // colPersonReportingIncident
            // 
            this.colPersonReportingIncident.Caption = "Reporting Person";
            this.colPersonReportingIncident.FieldName = "PersonReportingIncident";
            this.colPersonReportingIncident.Name = "colPersonReportingIncident";
            this.colPersonReportingIncident.Visible = true;
            this.colPersonReportingIncident.VisibleIndex = 7;
            this.colPersonReportingIncident.Width = 100;
            // 
            // colSupervisor
            // 
            this.colSupervisor.Caption = "Supervisor";
            this.colSupervisor.ColumnEdit = this.lupPeople;
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.Visible = true;
            this.colSupervisor.VisibleIndex = 8;
            this.colSupervisor.Width = 100;
            // 
            // colIncidentReviewed
            // 
            this.colIncidentReviewed.Caption = "Reviewed";
            this.colIncidentReviewed.FieldName = "IncidentReviewed";
            this.colIncidentReviewed.Name = "colIncidentReviewed";
            this.colIncidentReviewed.Visible = true;
            this.colIncidentReviewed.VisibleIndex = 9;
            this.colIncidentReviewed.Width = 100;
            // 
            // colShift
            // 
            this.colShift.Caption = "Shift";
            this.colShift.ColumnEdit = this.lupShift;
            this.colShift.FieldName = "Shift";
            this.colShift.Name = "colShift";
            this.colShift.Visible = true;
            this.colShift.VisibleIndex = 10;
            this.colShift.Width = 100;
            // 
            // colPersonID
            // 
            this.colPersonID.Caption = "Person";
            this.colPersonID.ColumnEdit = this.lupPeople;
            this.colPersonID.FieldName = "PersonID";
            this.colPersonID.Name = "colPersonID";
            this.colPersonID.Visible = true;
            this.colPersonID.VisibleIndex = 11;
            this.colPersonID.Width = 100;
            // 
            // colClientID
            // 
            this.colClientID.Caption = "Client";
            this.colClientID.FieldName = "ClientID";
            this.colClientID.Name = "colClientID";
            this.colClientID.Width = 100;
            // 
            // colAssetID
            // 
            this.colAssetID.Caption = "Asset";
            this.colAssetID.ColumnEdit = this.lupAssets;
            this.colAssetID.FieldName = "AssetID";
            this.colAssetID.Name = "colAssetID";
            this.colAssetID.Visible = true;
            this.colAssetID.VisibleIndex = 12;
            this.colAssetID.Width = 100;
            // 
            // colDepartmentID
            // 
            this.colDepartmentID.Caption = "Department";
            this.colDepartmentID.ColumnEdit = this.lupDepartments;
            this.colDepartmentID.FieldName = "DepartmentID";
            this.colDepartmentID.Name = "colDepartmentID";
            this.colDepartmentID.Visible = true;
            this.colDepartmentID.VisibleIndex = 13;
            this.colDepartmentID.Width = 100;
            // 
            // colLocationID
            // 
            this.colLocationID.Caption = "Location";
            this.colLocationID.ColumnEdit = this.lupLocation;
            this.colLocationID.FieldName = "LocationID";
            this.colLocationID.Name = "colLocationID";
            this.colLocationID.Visible = true;
            this.colLocationID.VisibleIndex = 14;
            this.colLocationID.Width = 100;
            // 
            // colCrewID
            // 
            this.colCrewID.Caption = "Crew";
            this.colCrewID.FieldName = "CrewID";
            this.colCrewID.Name = "colCrewID";
            this.colCrewID.Visible = true;
            this.colCrewID.VisibleIndex = 15;
            this.colCrewID.Width = 100;
            // 
            // colInjuryDescription
            // 
            this.colInjuryDescription.Caption = "Injury Description";
            this.colInjuryDescription.FieldName = "InjuryDescription";
            this.colInjuryDescription.Name = "colInjuryDescription";
            this.colInjuryDescription.Visible = true;
            this.colInjuryDescription.VisibleIndex = 16;
            this.colInjuryDescription.Width = 100;
            // 
            // colInjuryResponse
            // 
            this.colInjuryResponse.Caption = "Injury Response";
            this.colInjuryResponse.FieldName = "InjuryResponse";
            this.colInjuryResponse.Name = "colInjuryResponse";
            this.colInjuryResponse.Visible = true;
            this.colInjuryResponse.VisibleIndex = 17;
            this.colInjuryResponse.Width = 100;
            // 
            // colInjuryNature
            // 
            this.colInjuryNature.Caption = "Injury Nature";
            this.colInjuryNature.FieldName = "InjuryNature";
            this.colInjuryNature.Name = "colInjuryNature";
            this.colInjuryNature.Visible = true;
            this.colInjuryNature.VisibleIndex = 18;
            this.colInjuryNature.Width = 100;
            // 
            // colSiteExperience
            // 
            this.colSiteExperience.Caption = "SiteExperience";
            this.colSiteExperience.FieldName = "SiteExperience";
            this.colSiteExperience.Name = "colSiteExperience";
            this.colSiteExperience.Visible = true;
            this.colSiteExperience.VisibleIndex = 19;
            this.colSiteExperience.Width = 100;
            // 
            // colIndustryExperience
            // 
            this.colIndustryExperience.Caption = "Industry Experience";
            this.colIndustryExperience.FieldName = "IndustryExperience";
            this.colIndustryExperience.Name = "colIndustryExperience";
            this.colIndustryExperience.Visible = true;
            this.colIndustryExperience.VisibleIndex = 20;
            this.colIndustryExperience.Width = 100;
            // 
            // colReportedTo
            // 
            this.colReportedTo.Caption = "Reported To";
            this.colReportedTo.ColumnEdit = this.lupPeople;
            this.colReportedTo.FieldName = "ReportedTo";
            this.colReportedTo.Name = "colReportedTo";
            this.colReportedTo.Visible = true;
            this.colReportedTo.VisibleIndex = 21;
            this.colReportedTo.Width = 100;
            // 
            // colWitness
            // 
            this.colWitness.Caption = "Witness";
            this.colWitness.ColumnEdit = this.lupPeople;
            this.colWitness.FieldName = "Witness";
            this.colWitness.Name = "colWitness";
            this.colWitness.Visible = true;
            this.colWitness.VisibleIndex = 22;
            this.colWitness.Width = 100;
            // 
            // colOtherWitness
            // 
            this.colOtherWitness.Caption = "Other Witness";
            this.colOtherWitness.FieldName = "OtherWitness";
            this.colOtherWitness.Name = "colOtherWitness";
            this.colOtherWitness.Visible = true;
            this.colOtherWitness.VisibleIndex = 23;
            this.colOtherWitness.Width = 100;
            // 
            // colDrugTest
            // 
            this.colDrugTest.Caption = "Drug Test";
            this.colDrugTest.FieldName = "DrugTest";
            this.colDrugTest.Name = "colDrugTest";
            this.colDrugTest.Visible = true;
            this.colDrugTest.VisibleIndex = 24;
            this.colDrugTest.Width = 100;
            // 
            // colAlcoholTest
            // 
            this.colAlcoholTest.Caption = "Alcohol Test";
            this.colAlcoholTest.FieldName = "AlcoholTest";
            this.colAlcoholTest.Name = "colAlcoholTest";
            this.colAlcoholTest.Visible = true;
            this.colAlcoholTest.VisibleIndex = 25;
            this.colAlcoholTest.Width = 100;
            // 
            // colAlcoholTestResult
            // 
            this.colAlcoholTestResult.Caption = "Alcohol Test Result";
            this.colAlcoholTestResult.FieldName = "AlcoholTestResult";
            this.colAlcoholTestResult.Name = "colAlcoholTestResult";
            this.colAlcoholTestResult.Visible = true;
            this.colAlcoholTestResult.VisibleIndex = 26;
            this.colAlcoholTestResult.Width = 100;
            // 
            // colInjuryType
            // 
            this.colInjuryType.Caption = "Injury Type";
            this.colInjuryType.FieldName = "InjuryType";
            this.colInjuryType.Name = "colInjuryType";
            this.colInjuryType.Visible = true;
            this.colInjuryType.VisibleIndex = 27;
            this.colInjuryType.Width = 100;
            // 
            // colBodyLocation
            // 
            this.colBodyLocation.Caption = "Body Location";
            this.colBodyLocation.FieldName = "BodyLocation";
            this.colBodyLocation.Name = "colBodyLocation";
            this.colBodyLocation.Visible = true;
            this.colBodyLocation.VisibleIndex = 28;
            this.colBodyLocation.Width = 100;
            // 
            // colDamageType
            // 
            this.colDamageType.Caption = "Damage Type";
            this.colDamageType.FieldName = "DamageType";
            this.colDamageType.Name = "colDamageType";
            this.colDamageType.Visible = true;
            this.colDamageType.VisibleIndex = 29;
            this.colDamageType.Width = 100;
            // 
            // colDamageResponse
            // 
            this.colDamageResponse.Caption = "Damage Response";
            this.colDamageResponse.FieldName = "DamageResponse";
            this.colDamageResponse.Name = "colDamageResponse";
            this.colDamageResponse.Visible = true;
            this.colDamageResponse.VisibleIndex = 30;
            this.colDamageResponse.Width = 100;
            // 
            // colFollowUpRequired
            // 
            this.colFollowUpRequired.Caption = "Follow Up Required";
            this.colFollowUpRequired.FieldName = "FollowUpRequired";
            this.colFollowUpRequired.Name = "colFollowUpRequired";
            this.colFollowUpRequired.Visible = true;
            this.colFollowUpRequired.VisibleIndex = 31;
            this.colFollowUpRequired.Width = 100;
            // 
            // colDrugTestResult
            // 
            this.colDrugTestResult.Caption = "Drug Test Result";
            this.colDrugTestResult.Name = "colDrugTestResult";
            this.colDrugTestResult.Visible = true;
            this.colDrugTestResult.VisibleIndex = 32;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // bsAssets
            // 
            this.bsAssets.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // bsDepts
            // 
            this.bsDepts.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // bsIncidentType
            // 
            this.bsIncidentType.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // bsIncidentCategory
            // 
            this.bsIncidentCategory.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // bsLocation
            // 
            this.bsLocation.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // bsInjuryNature
            // 
            this.bsInjuryNature.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // nsInjuryResponse
            // 
            this.nsInjuryResponse.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // bsShift
            // 
            this.bsShift.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // lupPeople
            // 
            this.lupPeople.AutoHeight = false;
            this.lupPeople.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupPeople.DataSource = this.bsEmployees;
            this.lupPeople.DisplayMember = "AKA";
            this.lupPeople.DropDownRows = 20;
            this.lupPeople.Name = "lupPeople";
            this.lupPeople.NullText = "";
            this.lupPeople.ValueMember = "ID";
            // 
            // lupAssets
            // 
            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssets.DataSource = this.bsAssets;
            this.lupAssets.DisplayMember = "Descrip";
            this.lupAssets.DropDownRows = 20;
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            // 
            // lupDepartments
            // 
            this.lupDepartments.AutoHeight = false;
            this.lupDepartments.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepartments.DataSource = this.bsDepts;
            this.lupDepartments.DisplayMember = "Name";
            this.lupDepartments.DropDownRows = 20;
            this.lupDepartments.Name = "lupDepartments";
            this.lupDepartments.NullText = "";
            this.lupDepartments.ValueMember = "ID";
            // 
            // lupLocation
            // 
            this.lupLocation.AutoHeight = false;
            this.lupLocation.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupLocation.DataSource = this.bsLocation;
            this.lupLocation.DisplayMember = "Name";
            this.lupLocation.DropDownRows = 20;
            this.lupLocation.Name = "lupLocation";
            this.lupLocation.NullText = "";
            this.lupLocation.ValueMember = "ID";
            // 
            // lupShift
            // 
            this.lupShift.AutoHeight = false;
            this.lupShift.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupShift.DataSource = this.bsShift;
            this.lupShift.DisplayMember = "ShiftName";
            this.lupShift.DropDownRows = 20;
            this.lupShift.Name = "lupShift";
            this.lupShift.NullText = "";
            this.lupShift.ValueMember = "ID";
            // 
            // BrowseIncidents
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1014, 736);
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseIncidents";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Incidents";
            this.Load += new System.EventHandler(this.BrowseIncidents_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryNature)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.nsInjuryResponse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShift)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPeople)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).EndInit();
            this.ResumeLayout(false);

        }


        #endregion

        private System.Windows.Forms.BindingSource bsIncidents;
        private System.Windows.Forms.BindingSource bsLayouts;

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
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentNum;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentType;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colPersonReportingIncident;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentReviewed;
        private DevExpress.XtraGrid.Columns.GridColumn colShift;
        private DevExpress.XtraGrid.Columns.GridColumn colPersonID;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetID;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraGrid.Columns.GridColumn colCrewID;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryNature;
        private DevExpress.XtraGrid.Columns.GridColumn colSiteExperience;
        private DevExpress.XtraGrid.Columns.GridColumn colIndustryExperience;
        private DevExpress.XtraGrid.Columns.GridColumn colReportedTo;
        private DevExpress.XtraGrid.Columns.GridColumn colWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colOtherWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTest;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTest;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTestResult;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryType;
        private DevExpress.XtraGrid.Columns.GridColumn colBodyLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colDamageType;
        private DevExpress.XtraGrid.Columns.GridColumn colDamageResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colFollowUpRequired;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTestResult;



        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private DevExpress.XtraBars.BarEditItem barEditItem1;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit repositoryItemTextEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPeople;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupShift;
        private System.Windows.Forms.BindingSource bsShift;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssets;
        private System.Windows.Forms.BindingSource bsAssets;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepartments;
        private System.Windows.Forms.BindingSource bsDepts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocation;
        private System.Windows.Forms.BindingSource bsLocation;
        private System.Windows.Forms.BindingSource bsIncidentType;
        private System.Windows.Forms.BindingSource bsIncidentCategory;
        private System.Windows.Forms.BindingSource bsInjuryNature;
        private System.Windows.Forms.BindingSource nsInjuryResponse;




    }
}
