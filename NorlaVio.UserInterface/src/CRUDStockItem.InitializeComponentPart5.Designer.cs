using DevExpress.XtraEditors;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class CRUDStockItem:DevExpress.XtraEditors.XtraForm
    {
           
        private void InitializeComponentPart5()
        {
            
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit3.DataSource = this.bsEquipment;
            this.repositoryItemLookUpEdit3.DisplayMember = "PlantID";
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            this.repositoryItemLookUpEdit3.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit4
            // 
            this.repositoryItemLookUpEdit4.AutoHeight = false;
            this.repositoryItemLookUpEdit4.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit4.DataSource = this.bsCustomer;
            this.repositoryItemLookUpEdit4.DisplayMember = "MainName";
            this.repositoryItemLookUpEdit4.Name = "repositoryItemLookUpEdit4";
            this.repositoryItemLookUpEdit4.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit2
            // 
            this.repositoryItemLookUpEdit2.AutoHeight = false;
            this.repositoryItemLookUpEdit2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit2.DataSource = this.bsCouriers;
            this.repositoryItemLookUpEdit2.DisplayMember = "CourierName";
            this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
            this.repositoryItemLookUpEdit2.ValueMember = "ID";
            // 
            // barDockControl7
            // 
            this.barDockControl7.CausesValidation = false;
            this.barDockControl7.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControl7.Location = new System.Drawing.Point(0, 29);
            this.barDockControl7.Size = new System.Drawing.Size(0, 287);
            // 
            // barDockControl8
            // 
            this.barDockControl8.CausesValidation = false;
            this.barDockControl8.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControl8.Location = new System.Drawing.Point(976, 29);
            this.barDockControl8.Size = new System.Drawing.Size(0, 287);
            // 
            // barDockControl6
            // 
            this.barDockControl6.CausesValidation = false;
            this.barDockControl6.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControl6.Location = new System.Drawing.Point(0, 316);
            this.barDockControl6.Size = new System.Drawing.Size(976, 0);
            // 
            // barDockControl5
            // 
            this.barDockControl5.CausesValidation = false;
            this.barDockControl5.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControl5.Location = new System.Drawing.Point(0, 0);
            this.barDockControl5.Size = new System.Drawing.Size(976, 29);
            // 
            // xtabTransfers
            // 
            this.xtabTransfers.Controls.Add(this.xdgTransfers);
            this.xtabTransfers.Name = "xtabTransfers";
            this.xtabTransfers.Size = new System.Drawing.Size(976, 316);
            this.xtabTransfers.Text = "Transfers";
            // 
            // xdgTransfers
            // 
            this.xdgTransfers.DataSource = this.bsTransfers;
            this.xdgTransfers.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgTransfers.Location = new System.Drawing.Point(0, 0);
            this.xdgTransfers.MainView = this.gvwTransfers;
            this.xdgTransfers.MenuManager = this.barManager;
            this.xdgTransfers.Name = "xdgTransfers";
            this.xdgTransfers.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit7,
            this.repositoryItemLookUpEdit6,
            this.repositoryItemLookUpEdit5,
            this.repositoryItemLookUpEdit8,
            this.repositoryItemLookUpEdit9,
            this.repositoryItemLookUpEdit10,
            this.lupEmpID,
            this.lupToLocation,
            this.lupFromLocation,
            this.lupStockItem});
            this.xdgTransfers.Size = new System.Drawing.Size(976, 316);
            this.xdgTransfers.TabIndex = 1;
            this.xdgTransfers.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTransfers});
            // 
            // bsTransfers
            // 
            this.bsTransfers.DataSource = typeof(NorlaVio.BusinessEntities.StockTransfer);
            // 
            // gvwTransfers
            // 
            this.gvwTransfers.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwTransfers.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwTransfers.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvwTransfers.ColumnPanelRowHeight = 40;
            this.gvwTransfers.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID4,
            this.colActivityDate,
            this.colStockItemID2,
            this.colQtyTransferred,
            this.colFromLocation,
            this.colToLocation,
            this.colEmpID});
            this.gvwTransfers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwTransfers.GridControl = this.xdgTransfers;
            this.gvwTransfers.GroupFormat = "[#image]{1} {2}";
            this.gvwTransfers.Name = "gvwTransfers";
            this.gvwTransfers.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwTransfers.OptionsBehavior.Editable = false;
            this.gvwTransfers.OptionsBehavior.ReadOnly = true;
            this.gvwTransfers.OptionsView.ColumnAutoWidth = false;
            this.gvwTransfers.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwTransfers.OptionsView.EnableAppearanceOddRow = true;
            this.gvwTransfers.OptionsView.ShowFooter = true;
            this.gvwTransfers.DoubleClick += new System.EventHandler(this.gvwTransfers_DoubleClick);
            // 
            // colID4
            // 
            this.colID4.FieldName = "ID";
            this.colID4.Name = "colID4";
            // 
            // colActivityDate
            // 
            this.colActivityDate.Caption = "Date";
            this.colActivityDate.FieldName = "ActivityDate";
            this.colActivityDate.Name = "colActivityDate";
            this.colActivityDate.Visible = true;
            this.colActivityDate.VisibleIndex = 0;
            this.colActivityDate.Width = 58;
            // 
            // colStockItemID2
            // 
            this.colStockItemID2.Caption = "Stock Item";
            this.colStockItemID2.ColumnEdit = this.lupStockItem;
            this.colStockItemID2.FieldName = "StockItemID";
            this.colStockItemID2.Name = "colStockItemID2";
            this.colStockItemID2.Visible = true;
            this.colStockItemID2.VisibleIndex = 1;
            this.colStockItemID2.Width = 354;
            // 
            // lupStockItem
            // 
            this.lupStockItem.AutoHeight = false;
            this.lupStockItem.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.lupStockItem.DataSource = this.bsStockItems;
            this.lupStockItem.DisplayMember = "Description";
            this.lupStockItem.Name = "lupStockItem";
            this.lupStockItem.NullText = "";
            this.lupStockItem.ValueMember = "ID";
            // 
            // colQtyTransferred
            // 
            this.colQtyTransferred.Caption = "Qty Transferred";
            this.colQtyTransferred.FieldName = "QtyTransferred";
            this.colQtyTransferred.Name = "colQtyTransferred";
            this.colQtyTransferred.Visible = true;
            this.colQtyTransferred.VisibleIndex = 4;
            // 
            // colFromLocation
            // 
            this.colFromLocation.Caption = "From";
            this.colFromLocation.ColumnEdit = this.lupFromLocation;
            this.colFromLocation.FieldName = "FromLocation";
            this.colFromLocation.Name = "colFromLocation";
            this.colFromLocation.Visible = true;
            this.colFromLocation.VisibleIndex = 2;
            this.colFromLocation.Width = 94;
            // 
            // lupFromLocation
            // 
            this.lupFromLocation.AutoHeight = false;
            this.lupFromLocation.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.lupFromLocation.DataSource = this.bsLocations;
            this.lupFromLocation.DisplayMember = "Name";
            this.lupFromLocation.Name = "lupFromLocation";
            this.lupFromLocation.NullText = "";
            this.lupFromLocation.ValueMember = "ID";
            // 
            // colToLocation
            // 
            this.colToLocation.Caption = "To";
            this.colToLocation.ColumnEdit = this.lupToLocation;
            this.colToLocation.FieldName = "ToLocation";
            this.colToLocation.Name = "colToLocation";
            this.colToLocation.Visible = true;
            this.colToLocation.VisibleIndex = 3;
            this.colToLocation.Width = 87;
            // 
            // lupToLocation
            // 
            this.lupToLocation.AutoHeight = false;
            this.lupToLocation.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.lupToLocation.DataSource = this.bsLocations;
            this.lupToLocation.DisplayMember = "Name";
            this.lupToLocation.Name = "lupToLocation";
            this.lupToLocation.NullText = "";
            this.lupToLocation.ValueMember = "ID";
            // 
            // colEmpID
            // 
            this.colEmpID.Caption = "Transferred By";
            this.colEmpID.ColumnEdit = this.lupEmpID;
            this.colEmpID.FieldName = "EmpID";
            this.colEmpID.Name = "colEmpID";
            this.colEmpID.Visible = true;
            this.colEmpID.VisibleIndex = 5;
            this.colEmpID.Width = 117;
            // 
            // lupEmpID
            // 
            this.lupEmpID.AutoHeight = false;
            this.lupEmpID.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.lupEmpID.DataSource = this.bsEmployees;
            this.lupEmpID.DisplayMember = "AKA";
            this.lupEmpID.Name = "lupEmpID";
            this.lupEmpID.NullText = "";
            this.lupEmpID.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // repositoryItemLookUpEdit7
            // 
            this.repositoryItemLookUpEdit7.AutoHeight = false;
            this.repositoryItemLookUpEdit7.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit7.DataSource = this.bsStockTypes;
            this.repositoryItemLookUpEdit7.DisplayMember = "Description";
            this.repositoryItemLookUpEdit7.Name = "repositoryItemLookUpEdit7";
            this.repositoryItemLookUpEdit7.NullText = "";
            this.repositoryItemLookUpEdit7.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit6
            // 
            this.repositoryItemLookUpEdit6.AutoHeight = false;
            this.repositoryItemLookUpEdit6.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit6.DataSource = this.bsPurchaseOrders;
            this.repositoryItemLookUpEdit6.DisplayMember = "PONumber";
            this.repositoryItemLookUpEdit6.Name = "repositoryItemLookUpEdit6";
            this.repositoryItemLookUpEdit6.NullText = "";
            this.repositoryItemLookUpEdit6.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit5
            // 
            this.repositoryItemLookUpEdit5.AutoHeight = false;
            this.repositoryItemLookUpEdit5.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit5.DataSource = this.bsSuppliers;
            this.repositoryItemLookUpEdit5.DisplayMember = "SupplierName";
            this.repositoryItemLookUpEdit5.Name = "repositoryItemLookUpEdit5";
            this.repositoryItemLookUpEdit5.NullText = "";
            this.repositoryItemLookUpEdit5.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit8
            // 
            this.repositoryItemLookUpEdit8.AutoHeight = false;
            this.repositoryItemLookUpEdit8.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit8.DataSource = this.bsSupplierInvoice;
            this.repositoryItemLookUpEdit8.DisplayMember = "InvoiceNum";
            this.repositoryItemLookUpEdit8.Name = "repositoryItemLookUpEdit8";
            this.repositoryItemLookUpEdit8.NullText = "";
            this.repositoryItemLookUpEdit8.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit9
            // 
            this.repositoryItemLookUpEdit9.AutoHeight = false;
            this.repositoryItemLookUpEdit9.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit9.DataSource = this.bsProject;
            this.repositoryItemLookUpEdit9.DisplayMember = "ProjectNum";
            this.repositoryItemLookUpEdit9.Name = "repositoryItemLookUpEdit9";
            this.repositoryItemLookUpEdit9.NullText = "";
            this.repositoryItemLookUpEdit9.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit10
            // 
            this.repositoryItemLookUpEdit10.AutoHeight = false;
            this.repositoryItemLookUpEdit10.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.repositoryItemLookUpEdit10.DataSource = this.bsLocations;
            this.repositoryItemLookUpEdit10.DisplayMember = "Name";
            this.repositoryItemLookUpEdit10.Name = "repositoryItemLookUpEdit10";
            this.repositoryItemLookUpEdit10.NullText = "";
            this.repositoryItemLookUpEdit10.ValueMember = "ID";
            // 
            // xcbGroups
            // 
            this.xcbGroups.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbGroups.Location = new System.Drawing.Point(536, 137);
            this.xcbGroups.Name = "xcbGroups";
            this.xcbGroups.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGroups.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GroupDesc", "Group Desc", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGroups.Properties.DataSource = this.bsGroups;
            this.xcbGroups.Properties.DisplayMember = "GroupDesc";
            this.xcbGroups.Properties.DropDownRows = 10;
            this.xcbGroups.Properties.NullText = "";
            this.xcbGroups.Properties.PopupWidth = 200;
            this.xcbGroups.Properties.ReadOnly = true;
            this.xcbGroups.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbGroups.Properties.ValueMember = "ID";
            this.xcbGroups.Size = new System.Drawing.Size(232, 20);
            this.xcbGroups.TabIndex = 10;
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(495, 143);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(36, 13);
            this.labelControl3.TabIndex = 8;
            this.labelControl3.Text = "Group: ";
            // 
            // lblBrand
            // 
            this.lblBrand.Location = new System.Drawing.Point(63, 114);
            this.lblBrand.Name = "lblBrand";
            this.lblBrand.Size = new System.Drawing.Size(35, 13);
            this.lblBrand.TabIndex = 78;
            this.lblBrand.Text = "Brand: ";
            // 
            // lblModel
            // 
            this.lblModel.Location = new System.Drawing.Point(63, 140);
            this.lblModel.Name = "lblModel";
            this.lblModel.Size = new System.Drawing.Size(35, 13);
            this.lblModel.TabIndex = 79;
            this.lblModel.Text = "Model: ";
            // 
            // txtBrand
            // 
            this.txtBrand.Location = new System.Drawing.Point(104, 111);
            this.txtBrand.MenuManager = this.barManager;
            this.txtBrand.Name = "txtBrand";
            this.txtBrand.Properties.ReadOnly = true;
            this.txtBrand.Size = new System.Drawing.Size(196, 20);
            this.txtBrand.TabIndex = 5;
            // 
            // txtModel
            // 
            this.txtModel.Location = new System.Drawing.Point(104, 137);
            this.txtModel.MenuManager = this.barManager;
            this.txtModel.Name = "txtModel";
            this.txtModel.Properties.ReadOnly = true;
            this.txtModel.Size = new System.Drawing.Size(196, 20);
            this.txtModel.TabIndex = 6;
            // 
            // txtStockCode
            // 
            this.txtStockCode.Location = new System.Drawing.Point(536, 49);
            this.txtStockCode.MenuManager = this.barManager;
            this.txtStockCode.Name = "txtStockCode";
            this.txtStockCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtStockCode.Properties.ReadOnly = true;
            this.txtStockCode.Size = new System.Drawing.Size(155, 20);
            this.txtStockCode.TabIndex = 2;
            // 
            // lblStockCode
            // 
            this.lblStockCode.Location = new System.Drawing.Point(470, 53);
            this.lblStockCode.Name = "lblStockCode";
            this.lblStockCode.Size = new System.Drawing.Size(61, 13);
            this.lblStockCode.TabIndex = 87;
            this.lblStockCode.Text = "Stock Code: ";
            // 
            // lblSize
            // 
            this.lblSize.Location = new System.Drawing.Point(72, 166);
            this.lblSize.Name = "lblSize";
            this.lblSize.Size = new System.Drawing.Size(26, 13);
            this.lblSize.TabIndex = 88;
            this.lblSize.Text = "Size: ";
            // 
            // txtSize
            // 
            this.txtSize.Location = new System.Drawing.Point(104, 163);
            this.txtSize.MenuManager = this.barManager;
            this.txtSize.Name = "txtSize";
            this.txtSize.Properties.ReadOnly = true;
            this.txtSize.Size = new System.Drawing.Size(176, 20);
            this.txtSize.TabIndex = 7;
            // 
            // xcbStockType
            // 
            this.xcbStockType.Location = new System.Drawing.Point(536, 163);
            this.xcbStockType.Name = "xcbStockType";
            this.xcbStockType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStockType.Properties.DataSource = this.bsStockTypes;
            this.xcbStockType.Properties.DisplayMember = "Description";
            this.xcbStockType.Properties.DropDownRows = 20;
            this.xcbStockType.Properties.NullText = "";
            this.xcbStockType.Properties.PopupWidth = 250;
            this.xcbStockType.Properties.ReadOnly = true;
            this.xcbStockType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStockType.Properties.ValueMember = "ID";
            this.xcbStockType.Size = new System.Drawing.Size(232, 20);
            this.xcbStockType.TabIndex = 11;
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(471, 169);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(60, 13);
            this.labelControl4.TabIndex = 8;
            this.labelControl4.Text = "Stock Type: ";
            // 
            // barSuppliers
            // 
            this.barSuppliers.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar3});
            this.barSuppliers.DockControls.Add(this.barDockControl1);
            this.barSuppliers.DockControls.Add(this.barDockControl2);
            this.barSuppliers.DockControls.Add(this.barDockControl3);
            this.barSuppliers.DockControls.Add(this.barDockControl4);
            this.barSuppliers.Form = this;
            this.barSuppliers.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnAddSupplier,
            this.btnBrowseSuppliers});
            this.barSuppliers.MaxItemId = 2;
            // 
            // bar3
            // 
            this.bar3.BarName = "barBuy";
            this.bar3.DockCol = 0;
            this.bar3.DockRow = 0;
            this.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone;
            this.bar3.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddSupplier),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowseSuppliers)});
            this.bar3.OptionsBar.AllowRename = true;
            this.bar3.OptionsBar.UseWholeRow = true;
            this.bar3.StandaloneBarDockControl = this.standaloneBarDockControl;
            this.bar3.Text = "barBuy";
            // 
            // btnAddSupplier
            // 
            this.btnAddSupplier.Caption = "New";
            this.btnAddSupplier.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnAddSupplier.Id = 0;
            this.btnAddSupplier.Name = "btnAddSupplier";
            this.btnAddSupplier.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddSupplier_ItemClick);
            // 
            // btnBrowseSuppliers
            // 
            this.btnBrowseSuppliers.Caption = "Browse";
            this.btnBrowseSuppliers.Glyph = global::NorlaVio.UserInterface.Properties.Resources.All3;
            this.btnBrowseSuppliers.Id = 1;
            this.btnBrowseSuppliers.Name = "btnBrowseSuppliers";
            this.btnBrowseSuppliers.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBrowseSuppliers_ItemClick);
            // 
            // barDockControl1
            // 
            this.barDockControl1.CausesValidation = false;
            this.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControl1.Location = new System.Drawing.Point(0, 0);
            this.barDockControl1.Size = new System.Drawing.Size(984, 0);
            // 
            // barDockControl2
            // 
            this.barDockControl2.CausesValidation = false;
            this.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControl2.Location = new System.Drawing.Point(0, 562);
            this.barDockControl2.Size = new System.Drawing.Size(984, 0);
            // 
            // barDockControl3
            // 
            this.barDockControl3.CausesValidation = false;
            this.barDockControl3.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControl3.Location = new System.Drawing.Point(0, 0);
            this.barDockControl3.Size = new System.Drawing.Size(0, 562);
            // 
            // barDockControl4
            // 
            this.barDockControl4.CausesValidation = false;
            this.barDockControl4.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControl4.Location = new System.Drawing.Point(984, 0);
            this.barDockControl4.Size = new System.Drawing.Size(0, 562);
            // 
            // bar2
            // 
            this.bar2.BarName = "Tools";
            this.bar2.DockCol = 0;
            this.bar2.DockRow = 0;
            this.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone;
            this.bar2.FloatLocation = new System.Drawing.Point(2271, 163);
            this.bar2.OptionsBar.UseWholeRow = true;
            this.bar2.StandaloneBarDockControl = this.standaloneBarDockControl;
            this.bar2.Text = "Tools";
            // 
            // barLocations
            // 
            this.barLocations.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar4});
            this.barLocations.DockControls.Add(this.barDockControl5);
            this.barLocations.DockControls.Add(this.barDockControl6);
            this.barLocations.DockControls.Add(this.barDockControl7);
            this.barLocations.DockControls.Add(this.barDockControl8);
            this.barLocations.Form = this;
            this.barLocations.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnTransferStock});
            this.barLocations.MaxItemId = 4;
            // 
            // bar4
            // 
            this.bar4.BarName = "barLocation";
            this.bar4.DockCol = 0;
            this.bar4.DockRow = 0;
            this.bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar4.FloatLocation = new System.Drawing.Point(293, 415);
            this.bar4.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnTransferStock)});
            this.bar4.OptionsBar.AllowRename = true;
            this.bar4.OptionsBar.UseWholeRow = true;
            this.bar4.Text = "barLocation";
            this.bar4.Visible = false;
            // 
            // btnTransferStock
            // 
            this.btnTransferStock.Caption = "Transfer Stock";
            this.btnTransferStock.Glyph = global::NorlaVio.UserInterface.Properties.Resources.StoreTransfers32;
            this.btnTransferStock.Id = 2;
            this.btnTransferStock.Name = "btnTransferStock";
            this.btnTransferStock.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnTransferStock_ItemClick);
            // 
            //bsMSDS
            // 
            this.bsMSDS.DataSource = typeof(NorlaVio.BusinessEntities.MSDSRegister);

            this.bsHazardsNOHSC.DataSource = typeof(NorlaVio.BusinessEntities.HazardsNOHSC);
            // 
            // picHazardSymbol
            // 
            this.picHazardSymbol.Location = new System.Drawing.Point(356, 131);
            this.picHazardSymbol.MenuManager = this.barManager;
            this.picHazardSymbol.Name = "picHazardSymbol";
            this.picHazardSymbol.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.picHazardSymbol.Properties.Appearance.Options.UseBackColor = true;
            this.picHazardSymbol.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.picHazardSymbol.Properties.InitialImage = null;
            this.picHazardSymbol.Properties.NullText = " ";
            this.picHazardSymbol.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
            this.picHazardSymbol.Size = new System.Drawing.Size(48, 48);
            this.picHazardSymbol.TabIndex = 113;

            // 
            // CRUDStockItem
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(984, 562);
            this.ControlBox = false;
            this.Controls.Add(this.picHazardSymbol);
            this.Controls.Add(this.txtSize);
            this.Controls.Add(this.lblSize);
            this.Controls.Add(this.lblStockCode);
            this.Controls.Add(this.txtStockCode);
            this.Controls.Add(this.txtModel);
            this.Controls.Add(this.txtBrand);
            this.Controls.Add(this.lblModel);
            this.Controls.Add(this.lblBrand);
            this.Controls.Add(this.picProductImage);
            this.Controls.Add(this.lblProductImage);
            this.Controls.Add(this.xtabProducts);
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.txtProductDesc);
            this.Controls.Add(this.lblProductDesc);
            this.Controls.Add(this.txtPrintDesc);
            this.Controls.Add(this.lblPrintDesc);
            this.Controls.Add(this.txtBarCode);
            this.Controls.Add(this.lblBarCode);
            this.Controls.Add(this.lblDeptID);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.lblCategoryID);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.xcbDepartments);
            this.Controls.Add(this.xcbStockType);
            this.Controls.Add(this.xcbGroups);
            this.Controls.Add(this.xcbCategories);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Controls.Add(this.barDockControl3);
            this.Controls.Add(this.barDockControl4);
            this.Controls.Add(this.barDockControl2);
            this.Controls.Add(this.barDockControl1);
            this.Name = "CRUDStockItem";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Stock Item Details";
            this.Load += new System.EventHandler(this.CRUDStockItem_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProductDesc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPrintDesc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBarCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsUnits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBarcodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProductCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLinkedProducts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAreas)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picProductImage.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartments.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCategories.Properties)).EndInit();
            this.xtabWeb.ResumeLayout(false);
            this.xtabWeb.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbWebCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebSitePrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayOnWeb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUpdateToWeb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoFullDesc.Properties)).EndInit();
            this.xtabPrices.ResumeLayout(false);
            this.xtabPrices.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dteUseBy.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteUseBy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAdjustPercentage.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAdjustPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpBuy)).EndInit();
            this.grpBuy.ResumeLayout(false);
            this.grpBuy.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupp)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplier.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplierCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinProductCost.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastCost.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAverageCost.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSellBuyUnits.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbBuyUnits.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSellUnits.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpQty)).EndInit();
            this.grpQty.ResumeLayout(false);
            this.grpQty.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkTrackStock.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoReOrder.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReservedQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOnHandQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOnOrderQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReOrderQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLeadTime.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReOrderLevel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPrices)).EndInit();
            this.grpPrices.ResumeLayout(false);
            this.grpPrices.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSoldByWeight.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOnSpecial.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNoGST.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoAdjustPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRRPPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSellPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice4.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice5.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice6.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDiscountPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSpecialPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabProducts)).EndInit();
            this.xtabProducts.ResumeLayout(false);
            this.xtabMisc.ResumeLayout(false);
            this.xtabMisc.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpLocation)).EndInit();
            this.grpLocation.ResumeLayout(false);
            this.grpLocation.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLocationRow.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLocationBin.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLocationBay.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAltProducts.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAreas.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpLink)).EndInit();
            this.grpLink.ResumeLayout(false);
            this.grpLink.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLinkQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLinkedProducts.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpStats)).EndInit();
            this.grpStats.ResumeLayout(false);
            this.grpStats.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinTotalPurchased.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAverageSellprice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPurchased.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPurchased.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastSold.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastSold.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTotalSold.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkExtras.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCountDown.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCountDownNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoComments.Properties)).EndInit();
            this.xtabPOs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgPurchaseOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPurchaseOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPurchaseOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupplier)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCourier)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCouriers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomer)).EndInit();
            this.xtabSerials.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgSerials)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockSerials)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwSerials)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPOs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupInvoice)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierInvoice)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProject)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
            this.xtabLocations.ResumeLayout(false);
            this.xtabLocations.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocations.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgStockLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwStockLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).EndInit();
            this.xtabTransfers.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgTransfers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTransfers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTransfers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupFromLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupToLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmpID)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGroups.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBrand.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtModel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStockCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSize.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSC)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picHazardSymbol.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }


    }
  
    
}
