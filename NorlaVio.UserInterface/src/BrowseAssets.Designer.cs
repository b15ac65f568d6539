namespace NorlaVio.UserInterface
{
    partial class BrowseAssets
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
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.bsEquipments = new System.Windows.Forms.BindingSource(this.components);
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colParentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAssets = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colPlantID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCustomers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsOwner = new System.Windows.Forms.BindingSource(this.components);
            this.colClientID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescrip = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colModel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStatus = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStatus = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsType = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCategories = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCategory = new System.Windows.Forms.BindingSource(this.components);
            this.colDepartment = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDepartments = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDept = new System.Windows.Forms.BindingSource(this.components);
            this.colCapacity = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupLocations = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLocation = new System.Windows.Forms.BindingSource(this.components);
            this.colPurchaseValue = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSaleValue = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colGLCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCostCentre = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSubAccount = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActive = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncludeInReports = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIncludeInProjectAssets = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIsVehicle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInstallCheckList = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSuppliers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSuppliers = new System.Windows.Forms.BindingSource(this.components);
            this.colWarrantyDuration = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWarrantyExpireDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWarrantyType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastContact = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNextContact = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInspectionDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCertificationDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInsuranceDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTestDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colComplianceDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colServiceDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLatitude = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLongtitude = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colVIN = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEngineNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRegoExpires = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPermit = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRegoNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCurrentHours = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCurrentKilometres = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaintIntervalMonth = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaintIntervalHours = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaintIntervalKilometres = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastServicedMonths = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastServicedHours = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastServicedKilometres = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIssuedTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colAddress = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSuburb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colState = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPostCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit3 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnAdd = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.mnuReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuAssetQRCodes = new DevExpress.XtraBars.BarButtonItem();
            this.btnLastTouched = new DevExpress.XtraBars.BarButtonItem();
            this.btnCreateServices = new DevExpress.XtraBars.BarButtonItem();
            this.btnMap = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.barReturnRefresh = new DevExpress.XtraBars.BarEditItem();
            this.chkReturnRefresh = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            this.colDaysToNextService = new DevExpress.XtraGrid.Columns.GridColumn();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOwner)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReturnRefresh)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            this.SuspendLayout();
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsEquipments;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 42);
            this.xdg.MainView = this.gvw;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupAssets,
            this.lupCustomers,
            this.lupStatus,
            this.lupTypes,
            this.lupCategories,
            this.repositoryItemLookUpEdit3,
            this.lupDepartments,
            this.lupLocations,
            this.lupSuppliers,
            this.lupEmps});
            this.xdg.Size = new System.Drawing.Size(1014, 548);
            this.xdg.TabIndex = 4;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // bsEquipments
            // 
            this.bsEquipments.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colParentID,
            this.colPlantID,
            this.colSerialNum,
            this.colCustomerID,
            this.colClientID,
            this.colDescrip,
            this.colBrand,
            this.colModel,
            this.colEquipStatus,
            this.colEquipType,
            this.colEquipCategory,
            this.colDepartment,
            this.colCapacity,
            this.colLocation,
            this.colPurchaseValue,
            this.colSaleValue,
            this.colGLCode,
            this.colCostCentre,
            this.colSubAccount,
            this.colActive,
            this.colIncludeInReports,
            this.colIncludeInProjectAssets,
            this.colIsVehicle,
            this.colInstallCheckList,
            this.colSupplierCode,
            this.colWarrantyDuration,
            this.colWarrantyExpireDate,
            this.colWarrantyType,
            this.colLastJobNum,
            this.colLastContact,
            this.colNextContact,
            this.colInspectionDate,
            this.colCertificationDate,
            this.colInsuranceDate,
            this.colTestDate,
            this.colComplianceDate,
            this.colServiceDate,
            this.colLatitude,
            this.colLongtitude,
            this.colVIN,
            this.colEngineNum,
            this.colRegoExpires,
            this.colPermit,
            this.colRegoNum,
            this.colCurrentHours,
            this.colCurrentKilometres,
            this.colMaintIntervalMonth,
            this.colMaintIntervalHours,
            this.colMaintIntervalKilometres,
            this.colLastServicedMonths,
            this.colLastServicedHours,
            this.colLastServicedKilometres,
            this.colIssuedTo,
            this.colAddress,
            this.colSuburb,
            this.colState,
            this.colPostCode,
            this.colDaysToNextService});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "PlantID", null, "")});
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsBehavior.ReadOnly = true;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DragObjectDrop += new DevExpress.XtraGrid.Views.Base.DragObjectDropEventHandler(this.gvw_DragObjectDrop);
            this.gvw.StartGrouping += new System.EventHandler(this.gvw_StartGrouping);
            this.gvw.EndGrouping += new System.EventHandler(this.gvw_EndGrouping);
            this.gvw.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colParentID
            // 
            this.colParentID.Caption = "Parent";
            this.colParentID.ColumnEdit = this.lupAssets;
            this.colParentID.FieldName = "ParentID";
            this.colParentID.Name = "colParentID";
            this.colParentID.Visible = true;
            this.colParentID.VisibleIndex = 8;
            // 
            // lupAssets
            // 
            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssets.DataSource = this.bsEquipments;
            this.lupAssets.DisplayMember = "PlantID";
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            // 
            // colPlantID
            // 
            this.colPlantID.FieldName = "PlantID";
            this.colPlantID.Name = "colPlantID";
            this.colPlantID.Visible = true;
            this.colPlantID.VisibleIndex = 1;
            // 
            // colSerialNum
            // 
            this.colSerialNum.FieldName = "SerialNum";
            this.colSerialNum.Name = "colSerialNum";
            this.colSerialNum.Visible = true;
            this.colSerialNum.VisibleIndex = 7;
            // 
            // colCustomerID
            // 
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.ColumnEdit = this.lupCustomers;
            this.colCustomerID.FieldName = "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colCustomerID.Visible = true;
            this.colCustomerID.VisibleIndex = 9;
            this.colCustomerID.Width = 101;
            // 
            // lupCustomers
            // 
            this.lupCustomers.AutoHeight = false;
            this.lupCustomers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCustomers.DataSource = this.bsOwner;
            this.lupCustomers.DisplayMember = "MainName";
            this.lupCustomers.Name = "lupCustomers";
            this.lupCustomers.NullText = "";
            this.lupCustomers.ValueMember = "ID";
            // 
            // bsOwner
            // 
            this.bsOwner.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // colClientID
            // 
            this.colClientID.Caption = "Client";
            this.colClientID.ColumnEdit = this.lupCustomers;
            this.colClientID.FieldName = "ClientID";
            this.colClientID.Name = "colClientID";
            // 
            // colDescrip
            // 
            this.colDescrip.FieldName = "Descrip";
            this.colDescrip.Name = "colDescrip";
            this.colDescrip.Visible = true;
            this.colDescrip.VisibleIndex = 3;
            this.colDescrip.Width = 181;
            // 
            // colBrand
            // 
            this.colBrand.FieldName = "Brand";
            this.colBrand.Name = "colBrand";
            this.colBrand.Visible = true;
            this.colBrand.VisibleIndex = 10;
            // 
            // colModel
            // 
            this.colModel.FieldName = "Model";
            this.colModel.Name = "colModel";
            this.colModel.Visible = true;
            this.colModel.VisibleIndex = 11;
            // 
            // colEquipStatus
            // 
            this.colEquipStatus.Caption = "Asset Status";
            this.colEquipStatus.ColumnEdit = this.lupStatus;
            this.colEquipStatus.FieldName = "EquipStatus";
            this.colEquipStatus.Name = "colEquipStatus";
            this.colEquipStatus.Visible = true;
            this.colEquipStatus.VisibleIndex = 2;
            this.colEquipStatus.Width = 85;
            // 
            // lupStatus
            // 
            this.lupStatus.AutoHeight = false;
            this.lupStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStatus.DataSource = this.bsStatus;
            this.lupStatus.DisplayMember = "StatusDescription";
            this.lupStatus.Name = "lupStatus";
            this.lupStatus.NullText = "";
            this.lupStatus.ValueMember = "ID";
            // 
            // bsStatus
            // 
            this.bsStatus.DataSource = typeof(NorlaVio.BusinessEntities.EquipStatu);
            // 
            // colEquipType
            // 
            this.colEquipType.Caption = "Asset Type";
            this.colEquipType.ColumnEdit = this.lupTypes;
            this.colEquipType.FieldName = "EquipType";
            this.colEquipType.Name = "colEquipType";
            this.colEquipType.Visible = true;
            this.colEquipType.VisibleIndex = 4;
            // 
            // lupTypes
            // 
            this.lupTypes.AutoHeight = false;
            this.lupTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTypes.DataSource = this.bsType;
            this.lupTypes.DisplayMember = "Description";
            this.lupTypes.Name = "lupTypes";
            this.lupTypes.NullText = "";
            this.lupTypes.ValueMember = "ID";
            // 
            // bsType
            // 
            this.bsType.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // colEquipCategory
            // 
            this.colEquipCategory.Caption = "Asset Category";
            this.colEquipCategory.ColumnEdit = this.lupCategories;
            this.colEquipCategory.FieldName = "EquipCategory";
            this.colEquipCategory.Name = "colEquipCategory";
            this.colEquipCategory.Visible = true;
            this.colEquipCategory.VisibleIndex = 5;
            this.colEquipCategory.Width = 84;
            // 
            // lupCategories
            // 
            this.lupCategories.AutoHeight = false;
            this.lupCategories.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCategories.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.lupCategories.DataSource = this.bsCategory;
            this.lupCategories.DisplayMember = "Description";
            this.lupCategories.Name = "lupCategories";
            this.lupCategories.NullText = "";
            this.lupCategories.ValueMember = "ID";
            // 
            // bsCategory
            // 
            this.bsCategory.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentCategory);
            // 
            // colDepartment
            // 
            this.colDepartment.ColumnEdit = this.lupDepartments;
            this.colDepartment.FieldName = "Department";
            this.colDepartment.Name = "colDepartment";
            this.colDepartment.Visible = true;
            this.colDepartment.VisibleIndex = 6;
            // 
            // lupDepartments
            // 
            this.lupDepartments.AutoHeight = false;
            this.lupDepartments.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepartments.DataSource = this.bsDept;
            this.lupDepartments.DisplayMember = "Name";
            this.lupDepartments.Name = "lupDepartments";
            this.lupDepartments.NullText = "";
            this.lupDepartments.ValueMember = "ID";
            // 
            // bsDept
            // 
            this.bsDept.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // colCapacity
            // 
            this.colCapacity.FieldName = "Capacity";
            this.colCapacity.Name = "colCapacity";
            this.colCapacity.Visible = true;
            this.colCapacity.VisibleIndex = 56;
            // 
            // colLocation
            // 
            this.colLocation.ColumnEdit = this.lupLocations;
            this.colLocation.FieldName = "Location";
            this.colLocation.Name = "colLocation";
            this.colLocation.Visible = true;
            this.colLocation.VisibleIndex = 12;
            // 
            // lupLocations
            // 
            this.lupLocations.AutoHeight = false;
            this.lupLocations.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupLocations.DataSource = this.bsLocation;
            this.lupLocations.DisplayMember = "Name";
            this.lupLocations.Name = "lupLocations";
            this.lupLocations.NullText = "";
            this.lupLocations.ValueMember = "ID";
            // 
            // bsLocation
            // 
            this.bsLocation.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // colPurchaseValue
            // 
            this.colPurchaseValue.FieldName = "PurchaseValue";
            this.colPurchaseValue.Name = "colPurchaseValue";
            this.colPurchaseValue.Visible = true;
            this.colPurchaseValue.VisibleIndex = 55;
            // 
            // colSaleValue
            // 
            this.colSaleValue.FieldName = "SaleValue";
            this.colSaleValue.Name = "colSaleValue";
            this.colSaleValue.Visible = true;
            this.colSaleValue.VisibleIndex = 54;
            // 
            // colGLCode
            // 
            this.colGLCode.FieldName = "GLCode";
            this.colGLCode.Name = "colGLCode";
            this.colGLCode.Visible = true;
            this.colGLCode.VisibleIndex = 13;
            // 
            // colCostCentre
            // 
            this.colCostCentre.FieldName = "CostCentre";
            this.colCostCentre.Name = "colCostCentre";
            this.colCostCentre.Visible = true;
            this.colCostCentre.VisibleIndex = 53;
            // 
            // colSubAccount
            // 
            this.colSubAccount.FieldName = "SubAccount";
            this.colSubAccount.Name = "colSubAccount";
            this.colSubAccount.Visible = true;
            this.colSubAccount.VisibleIndex = 52;
            // 
            // colActive
            // 
            this.colActive.FieldName = "Active";
            this.colActive.Name = "colActive";
            this.colActive.Visible = true;
            this.colActive.VisibleIndex = 0;
            this.colActive.Width = 47;
            // 
            // colIncludeInReports
            // 
            this.colIncludeInReports.FieldName = "IncludeInReports";
            this.colIncludeInReports.Name = "colIncludeInReports";
            this.colIncludeInReports.Visible = true;
            this.colIncludeInReports.VisibleIndex = 14;
            // 
            // colIncludeInProjectAssets
            // 
            this.colIncludeInProjectAssets.FieldName = "IncludeInProjectAssets";
            this.colIncludeInProjectAssets.Name = "colIncludeInProjectAssets";
            this.colIncludeInProjectAssets.Visible = true;
            this.colIncludeInProjectAssets.VisibleIndex = 15;
            // 
            // colIsVehicle
            // 
            this.colIsVehicle.Caption = "Vehicle";
            this.colIsVehicle.FieldName = "IsVehicle";
            this.colIsVehicle.Name = "colIsVehicle";
            this.colIsVehicle.Visible = true;
            this.colIsVehicle.VisibleIndex = 16;
            // 
            // colInstallCheckList
            // 
            this.colInstallCheckList.FieldName = "InstallCheckList";
            this.colInstallCheckList.Name = "colInstallCheckList";
            this.colInstallCheckList.Visible = true;
            this.colInstallCheckList.VisibleIndex = 50;
            // 
            // colSupplierCode
            // 
            this.colSupplierCode.Caption = "Supplier";
            this.colSupplierCode.ColumnEdit = this.lupSuppliers;
            this.colSupplierCode.FieldName = "SupplierCode";
            this.colSupplierCode.Name = "colSupplierCode";
            this.colSupplierCode.Visible = true;
            this.colSupplierCode.VisibleIndex = 17;
            // 
            // lupSuppliers
            // 
            this.lupSuppliers.AutoHeight = false;
            this.lupSuppliers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSuppliers.DataSource = this.bsSuppliers;
            this.lupSuppliers.DisplayMember = "SupplierName";
            this.lupSuppliers.Name = "lupSuppliers";
            this.lupSuppliers.NullText = "";
            this.lupSuppliers.ValueMember = "ID";
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // colWarrantyDuration
            // 
            this.colWarrantyDuration.FieldName = "WarrantyDuration";
            this.colWarrantyDuration.Name = "colWarrantyDuration";
            this.colWarrantyDuration.Visible = true;
            this.colWarrantyDuration.VisibleIndex = 18;
            // 
            // colWarrantyExpireDate
            // 
            this.colWarrantyExpireDate.FieldName = "WarrantyExpireDate";
            this.colWarrantyExpireDate.Name = "colWarrantyExpireDate";
            this.colWarrantyExpireDate.Visible = true;
            this.colWarrantyExpireDate.VisibleIndex = 19;
            // 
            // colWarrantyType
            // 
            this.colWarrantyType.FieldName = "WarrantyType";
            this.colWarrantyType.Name = "colWarrantyType";
            this.colWarrantyType.Visible = true;
            this.colWarrantyType.VisibleIndex = 51;
            // 
            // colLastJobNum
            // 
            this.colLastJobNum.FieldName = "LastJobNum";
            this.colLastJobNum.Name = "colLastJobNum";
            this.colLastJobNum.Visible = true;
            this.colLastJobNum.VisibleIndex = 20;
            // 
            // colLastContact
            // 
            this.colLastContact.FieldName = "LastContact";
            this.colLastContact.Name = "colLastContact";
            this.colLastContact.Visible = true;
            this.colLastContact.VisibleIndex = 21;
            // 
            // colNextContact
            // 
            this.colNextContact.FieldName = "NextContact";
            this.colNextContact.Name = "colNextContact";
            this.colNextContact.Visible = true;
            this.colNextContact.VisibleIndex = 22;
            // 
            // colInspectionDate
            // 
            this.colInspectionDate.FieldName = "InspectionDate";
            this.colInspectionDate.Name = "colInspectionDate";
            this.colInspectionDate.Visible = true;
            this.colInspectionDate.VisibleIndex = 23;
            // 
            // colCertificationDate
            // 
            this.colCertificationDate.FieldName = "CertificationDate";
            this.colCertificationDate.Name = "colCertificationDate";
            this.colCertificationDate.Visible = true;
            this.colCertificationDate.VisibleIndex = 24;
            // 
            // colInsuranceDate
            // 
            this.colInsuranceDate.FieldName = "InsuranceDate";
            this.colInsuranceDate.Name = "colInsuranceDate";
            this.colInsuranceDate.Visible = true;
            this.colInsuranceDate.VisibleIndex = 25;
            // 
            // colTestDate
            // 
            this.colTestDate.FieldName = "TestDate";
            this.colTestDate.Name = "colTestDate";
            this.colTestDate.Visible = true;
            this.colTestDate.VisibleIndex = 26;
            // 
            // colComplianceDate
            // 
            this.colComplianceDate.FieldName = "ComplianceDate";
            this.colComplianceDate.Name = "colComplianceDate";
            this.colComplianceDate.Visible = true;
            this.colComplianceDate.VisibleIndex = 27;
            // 
            // colServiceDate
            // 
            this.colServiceDate.Caption = "Next Service Date";
            this.colServiceDate.FieldName = "ServiceDate";
            this.colServiceDate.Name = "colServiceDate";
            this.colServiceDate.Visible = true;
            this.colServiceDate.VisibleIndex = 29;
            // 
            // colLatitude
            // 
            this.colLatitude.Caption = "Lat";
            this.colLatitude.FieldName = "Latitude";
            this.colLatitude.Name = "colLatitude";
            this.colLatitude.Visible = true;
            this.colLatitude.VisibleIndex = 35;
            // 
            // colLongtitude
            // 
            this.colLongtitude.Caption = "Long";
            this.colLongtitude.FieldName = "Longtitude";
            this.colLongtitude.Name = "colLongtitude";
            this.colLongtitude.Visible = true;
            this.colLongtitude.VisibleIndex = 34;
            // 
            // colVIN
            // 
            this.colVIN.FieldName = "VIN";
            this.colVIN.Name = "colVIN";
            this.colVIN.Visible = true;
            this.colVIN.VisibleIndex = 36;
            // 
            // colEngineNum
            // 
            this.colEngineNum.FieldName = "EngineNum";
            this.colEngineNum.Name = "colEngineNum";
            this.colEngineNum.Visible = true;
            this.colEngineNum.VisibleIndex = 37;
            // 
            // colRegoExpires
            // 
            this.colRegoExpires.FieldName = "RegoDate";
            this.colRegoExpires.Name = "colRegoExpires";
            this.colRegoExpires.Visible = true;
            this.colRegoExpires.VisibleIndex = 38;
            // 
            // colPermit
            // 
            this.colPermit.FieldName = "PermitDate";
            this.colPermit.Name = "colPermit";
            this.colPermit.Visible = true;
            this.colPermit.VisibleIndex = 39;
            // 
            // colRegoNum
            // 
            this.colRegoNum.FieldName = "RegoNum";
            this.colRegoNum.Name = "colRegoNum";
            this.colRegoNum.Visible = true;
            this.colRegoNum.VisibleIndex = 40;
            // 
            // colCurrentHours
            // 
            this.colCurrentHours.FieldName = "CurrentHours";
            this.colCurrentHours.Name = "colCurrentHours";
            this.colCurrentHours.Visible = true;
            this.colCurrentHours.VisibleIndex = 41;
            // 
            // colCurrentKilometres
            // 
            this.colCurrentKilometres.FieldName = "CurrentKilometres";
            this.colCurrentKilometres.Name = "colCurrentKilometres";
            this.colCurrentKilometres.Visible = true;
            this.colCurrentKilometres.VisibleIndex = 42;
            // 
            // colMaintIntervalMonth
            // 
            this.colMaintIntervalMonth.FieldName = "MaintIntervalMonth";
            this.colMaintIntervalMonth.Name = "colMaintIntervalMonth";
            this.colMaintIntervalMonth.Visible = true;
            this.colMaintIntervalMonth.VisibleIndex = 43;
            // 
            // colMaintIntervalHours
            // 
            this.colMaintIntervalHours.FieldName = "MaintIntervalHours";
            this.colMaintIntervalHours.Name = "colMaintIntervalHours";
            this.colMaintIntervalHours.Visible = true;
            this.colMaintIntervalHours.VisibleIndex = 44;
            // 
            // colMaintIntervalKilometres
            // 
            this.colMaintIntervalKilometres.FieldName = "MaintIntervalKilometres";
            this.colMaintIntervalKilometres.Name = "colMaintIntervalKilometres";
            this.colMaintIntervalKilometres.Visible = true;
            this.colMaintIntervalKilometres.VisibleIndex = 45;
            // 
            // colLastServicedMonths
            // 
            this.colLastServicedMonths.FieldName = "LastServicedMonths";
            this.colLastServicedMonths.Name = "colLastServicedMonths";
            this.colLastServicedMonths.Visible = true;
            this.colLastServicedMonths.VisibleIndex = 46;
            // 
            // colLastServicedHours
            // 
            this.colLastServicedHours.FieldName = "LastServicedHours";
            this.colLastServicedHours.Name = "colLastServicedHours";
            this.colLastServicedHours.Visible = true;
            this.colLastServicedHours.VisibleIndex = 47;
            // 
            // colLastServicedKilometres
            // 
            this.colLastServicedKilometres.FieldName = "LastServicedKilometres";
            this.colLastServicedKilometres.Name = "colLastServicedKilometres";
            this.colLastServicedKilometres.Visible = true;
            this.colLastServicedKilometres.VisibleIndex = 48;
            // 
            // colIssuedTo
            // 
            this.colIssuedTo.ColumnEdit = this.lupEmps;
            this.colIssuedTo.FieldName = "IssuedTo";
            this.colIssuedTo.Name = "colIssuedTo";
            this.colIssuedTo.Visible = true;
            this.colIssuedTo.VisibleIndex = 49;
            // 
            // lupEmps
            // 
            this.lupEmps.AutoHeight = false;
            this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmps.DataSource = this.bsEmployees;
            this.lupEmps.DisplayMember = "ID";
            this.lupEmps.Name = "lupEmps";
            this.lupEmps.NullText = "";
            this.lupEmps.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colAddress
            // 
            this.colAddress.FieldName = "Address";
            this.colAddress.Name = "colAddress";
            this.colAddress.Visible = true;
            this.colAddress.VisibleIndex = 30;
            // 
            // colSuburb
            // 
            this.colSuburb.FieldName = "Suburb";
            this.colSuburb.Name = "colSuburb";
            this.colSuburb.Visible = true;
            this.colSuburb.VisibleIndex = 31;
            // 
            // colState
            // 
            this.colState.FieldName = "State";
            this.colState.Name = "colState";
            this.colState.Visible = true;
            this.colState.VisibleIndex = 32;
            // 
            // colPostCode
            // 
            this.colPostCode.FieldName = "PostCode";
            this.colPostCode.Name = "colPostCode";
            this.colPostCode.Visible = true;
            this.colPostCode.VisibleIndex = 33;
            // 
            // repositoryItemLookUpEdit3
            // 
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            this.repositoryItemLookUpEdit3.NullText = "";
            this.repositoryItemLookUpEdit3.ValueMember = "ID";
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
            this.btnAdd,
            this.btnDelete,
            this.btnPrint,
            this.mnuReports,
            this.btnLastTouched,
            this.btnClose,
            this.barLayout,
            this.barReturnRefresh,
            this.btnCreateServices,
            this.mnuAssetQRCodes,
            this.btnMap});
            this.barManager.MaxItemId = 12;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr,
            this.chkReturnRefresh});
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRefresh),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAdd),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReports),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnLastTouched),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCreateServices),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnMap),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barReturnRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DisableCustomization = true;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.RotateWhenVertical = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.refresh2_16x16;
            this.btnRefresh.Id = 0;
            this.btnRefresh.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.refresh2_32x32;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnAdd
            // 
            this.btnAdd.Caption = "Add";
            this.btnAdd.Glyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_16x16;
            this.btnAdd.Id = 1;
            this.btnAdd.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_32x32;
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_16x16;
            this.btnDelete.Id = 2;
            this.btnDelete.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_32x32;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.print_16x16;
            this.btnPrint.Id = 3;
            this.btnPrint.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.print_32x32;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // mnuReports
            // 
            this.mnuReports.Caption = "Reports";
            this.mnuReports.Id = 4;
            this.mnuReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAssetQRCodes)});
            this.mnuReports.Name = "mnuReports";
            // 
            // mnuAssetQRCodes
            // 
            this.mnuAssetQRCodes.Caption = "Asset QR Codes";
            this.mnuAssetQRCodes.Id = 10;
            this.mnuAssetQRCodes.Name = "mnuAssetQRCodes";
            this.mnuAssetQRCodes.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEquipQrCodes_ItemClick);
            // 
            // btnLastTouched
            // 
            this.btnLastTouched.Caption = "LastTouched";
            this.btnLastTouched.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Touched_16;
            this.btnLastTouched.Id = 5;
            this.btnLastTouched.Name = "btnLastTouched";
            this.btnLastTouched.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnLastTouched_ItemClick);
            // 
            // btnCreateServices
            // 
            this.btnCreateServices.Caption = "Create Services";
            this.btnCreateServices.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Work16;
            this.btnCreateServices.Id = 9;
            this.btnCreateServices.Name = "btnCreateServices";
            this.btnCreateServices.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCreateServices_ItemClick);
            // 
            // btnMap
            // 
            this.btnMap.Caption = "Map";
            this.btnMap.Glyph = global::NorlaVio.UserInterface.Properties.Resources.navigationbar_16x16;
            this.btnMap.Id = 11;
            this.btnMap.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.navigationbar_32x32;
            this.btnMap.Name = "btnMap";
            toolTipTitleItem1.Text = "Map";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Display a map with pins for all verified asset locations";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.btnMap.SuperTip = superToolTip1;
            this.btnMap.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnMap_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 7;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 250;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, global::NorlaVio.UserInterface.Properties.Resources.save_16x16, new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutName", "Layout Name", 300, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutType", "Layout Type", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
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
            // barReturnRefresh
            // 
            this.barReturnRefresh.Caption = "Refresh on Return";
            this.barReturnRefresh.Edit = this.chkReturnRefresh;
            this.barReturnRefresh.Id = 8;
            this.barReturnRefresh.Name = "barReturnRefresh";
            this.barReturnRefresh.Width = 43;
            // 
            // chkReturnRefresh
            // 
            this.chkReturnRefresh.AutoHeight = false;
            this.chkReturnRefresh.Caption = "Check";
            this.chkReturnRefresh.Name = "chkReturnRefresh";
            this.chkReturnRefresh.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked;
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.close_32x32;
            this.btnClose.Id = 6;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1014, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 590);
            this.barDockControlBottom.Size = new System.Drawing.Size(1014, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 548);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1014, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 548);
            // 
            // printingSystem
            // 
            this.printingSystem.Links.AddRange(new object[] {
            this.printableComponentLink});
            // 
            // printableComponentLink
            // 
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.Margins = new System.Drawing.Printing.Margins(100, 50, 100, 50);
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            // 
            // colDaysToNextService
            // 
            this.colDaysToNextService.Caption = "Days To Next Service";
            this.colDaysToNextService.FieldName = "colDaysToNextService";
            this.colDaysToNextService.Name = "colDaysToNextService";
            this.colDaysToNextService.UnboundExpression = "DateDiffDay(Now(), [ServiceDate])";
            this.colDaysToNextService.UnboundType = DevExpress.Data.UnboundColumnType.Integer;
            this.colDaysToNextService.Visible = true;
            this.colDaysToNextService.VisibleIndex = 28;
            // 
            // BrowseAssets
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1014, 590);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseAssets";
            this.Text = "Browse Assets";
            this.Load += new System.EventHandler(this.BrowseAssets_Load);
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOwner)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReturnRefresh)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            this.ResumeLayout(false);

        }

        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID;
        private DevExpress.XtraGrid.Columns.GridColumn colPlantID;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipType;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartment;
        private DevExpress.XtraGrid.Columns.GridColumn colCapacity;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseValue;
        private DevExpress.XtraGrid.Columns.GridColumn colSaleValue;
        private DevExpress.XtraGrid.Columns.GridColumn colGLCode;
        private DevExpress.XtraGrid.Columns.GridColumn colCostCentre;
        private DevExpress.XtraGrid.Columns.GridColumn colSubAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colActive;
        private DevExpress.XtraGrid.Columns.GridColumn colIncludeInReports;
        private DevExpress.XtraGrid.Columns.GridColumn colIncludeInProjectAssets;
        private DevExpress.XtraGrid.Columns.GridColumn colIsVehicle;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierCode;
        private DevExpress.XtraGrid.Columns.GridColumn colWarrantyDuration;
        private DevExpress.XtraGrid.Columns.GridColumn colWarrantyExpireDate;
        private DevExpress.XtraGrid.Columns.GridColumn colWarrantyType;
        private DevExpress.XtraGrid.Columns.GridColumn colLastJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colLastContact;
        private DevExpress.XtraGrid.Columns.GridColumn colNextContact;
        private DevExpress.XtraGrid.Columns.GridColumn colInspectionDate;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationDate;
        private DevExpress.XtraGrid.Columns.GridColumn colInsuranceDate;
        private DevExpress.XtraGrid.Columns.GridColumn colTestDate;
        private DevExpress.XtraGrid.Columns.GridColumn colComplianceDate;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceDate;
        private DevExpress.XtraGrid.Columns.GridColumn colLongtitude;
        private DevExpress.XtraGrid.Columns.GridColumn colLatitude;
        private DevExpress.XtraGrid.Columns.GridColumn colVIN;
        private DevExpress.XtraGrid.Columns.GridColumn colEngineNum;
        private DevExpress.XtraGrid.Columns.GridColumn colRegoExpires;
        private DevExpress.XtraGrid.Columns.GridColumn colPermit;
        private DevExpress.XtraGrid.Columns.GridColumn colRegoNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCurrentHours;
        private DevExpress.XtraGrid.Columns.GridColumn colCurrentKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colMaintIntervalMonth;
        private DevExpress.XtraGrid.Columns.GridColumn colMaintIntervalHours;
        private DevExpress.XtraGrid.Columns.GridColumn colMaintIntervalKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colLastServicedMonths;
        private DevExpress.XtraGrid.Columns.GridColumn colLastServicedHours;
        private DevExpress.XtraGrid.Columns.GridColumn colLastServicedKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colIssuedTo;
        private DevExpress.XtraGrid.Columns.GridColumn colAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colSuburb;
        private DevExpress.XtraGrid.Columns.GridColumn colState;
        private DevExpress.XtraGrid.Columns.GridColumn colPostCode;
        private DevExpress.XtraGrid.Columns.GridColumn colInstallCheckList;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnAdd;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private DevExpress.XtraBars.BarButtonItem btnLastTouched;
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private DevExpress.XtraBars.BarEditItem barReturnRefresh;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkReturnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private System.Windows.Forms.BindingSource bsLayouts;
        private System.Windows.Forms.BindingSource bsEquipments;
        private System.Windows.Forms.BindingSource bsOwner;
        private System.Windows.Forms.BindingSource bsStatus;
        private System.Windows.Forms.BindingSource bsType;
        private System.Windows.Forms.BindingSource bsCategory;
        private System.Windows.Forms.BindingSource bsDept;
        private System.Windows.Forms.BindingSource bsLocation;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraBars.BarButtonItem btnCreateServices;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssets;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCategories;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepartments;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocations;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSuppliers;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraBars.BarButtonItem mnuAssetQRCodes;
        private DevExpress.XtraBars.BarButtonItem btnMap;
        private DevExpress.XtraGrid.Columns.GridColumn colDaysToNextService;
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition2 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition3 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition4 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition5 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition6 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition7 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition8 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition9 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition10 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition11 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition12 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition13 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition14 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition15 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition16 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition17 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition18 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition19 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition20 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition21 = new DevExpress.XtraGrid.StyleFormatCondition();
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition22 = new DevExpress.XtraGrid.StyleFormatCondition();
    }
}
