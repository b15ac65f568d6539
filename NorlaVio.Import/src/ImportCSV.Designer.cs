namespace NorlaVio.Import
{
    partial class ImportCSV
    {
        /// <summary>
        /// The toolbar of importers, the import options, the progress bar and one grid per imported table (the
        /// grids share one place; each importer brings its own to the front).
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.barManager1 = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnImportClients = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportCustomers = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportEquipment = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportJobs = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportStock = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportProjects = new DevExpress.XtraBars.BarButtonItem();
            this.btnImportEmployees = new DevExpress.XtraBars.BarButtonItem();
            this.btnWiz = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.openFileDialogSIMS = new System.Windows.Forms.OpenFileDialog();
            this.openFileDialogMIS = new System.Windows.Forms.OpenFileDialog();
            this.chkHeader = new DevExpress.XtraEditors.CheckEdit();
            this.chkDelete = new DevExpress.XtraEditors.CheckEdit();
            this.lblStockCategory = new DevExpress.XtraEditors.LabelControl();
            this.txtStockCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStockCat = new System.Windows.Forms.BindingSource(this.components);
            this.pbImport = new DevExpress.XtraEditors.ProgressBarControl();
            this.xdgCustomers = new DevExpress.XtraGrid.GridControl();
            this.gvwCustomers = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.xdgEquip = new DevExpress.XtraGrid.GridControl();
            this.gvwEquip = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.xdgJobs = new DevExpress.XtraGrid.GridControl();
            this.gvwJobs = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xdgStock = new DevExpress.XtraGrid.GridControl();
            this.gvwStock = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsStock = new System.Windows.Forms.BindingSource(this.components);
            this.xdgProjects = new DevExpress.XtraGrid.GridControl();
            this.gvwProjects = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.xdgEmployees = new DevExpress.XtraGrid.GridControl();
            this.gvwEmployees = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.SuspendLayout();
            // 
            // barManager1
            // 
            this.barManager1.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager1.DockControls.Add(this.barDockControlTop);
            this.barManager1.DockControls.Add(this.barDockControlBottom);
            this.barManager1.DockControls.Add(this.barDockControlLeft);
            this.barManager1.DockControls.Add(this.barDockControlRight);
            this.barManager1.Form = this;
            this.barManager1.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnImportClients,
            this.btnImportCustomers,
            this.btnImportEquipment,
            this.btnImportJobs,
            this.btnImportStock,
            this.btnImportProjects,
            this.btnImportEmployees,
            this.btnWiz});
            this.bar1.BarName = "Import";
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportClients),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportCustomers),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportEquipment),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportJobs),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportStock),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportProjects),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnImportEmployees),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnWiz)});
            this.bar1.Text = "Import";
            this.btnImportClients.Caption = "Import Clients";
            this.btnImportClients.Id = 0;
            this.btnImportClients.Name = "btnImportClients";
            this.btnImportClients.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportClients_ItemClick);
            this.btnImportCustomers.Caption = "Import Customers";
            this.btnImportCustomers.Id = 1;
            this.btnImportCustomers.Name = "btnImportCustomers";
            this.btnImportCustomers.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportCustomers_ItemClick);
            this.btnImportEquipment.Caption = "Import Equipment";
            this.btnImportEquipment.Id = 2;
            this.btnImportEquipment.Name = "btnImportEquipment";
            this.btnImportEquipment.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportEquipment_ItemClick);
            this.btnImportJobs.Caption = "Import Jobs";
            this.btnImportJobs.Id = 3;
            this.btnImportJobs.Name = "btnImportJobs";
            this.btnImportJobs.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportJobs_ItemClick);
            this.btnImportStock.Caption = "Import Stock";
            this.btnImportStock.Id = 4;
            this.btnImportStock.Name = "btnImportStock";
            this.btnImportStock.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportStock_ItemClick);
            this.btnImportProjects.Caption = "Import Projects";
            this.btnImportProjects.Id = 5;
            this.btnImportProjects.Name = "btnImportProjects";
            this.btnImportProjects.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportProjects_ItemClick);
            this.btnImportEmployees.Caption = "Import Employees";
            this.btnImportEmployees.Id = 6;
            this.btnImportEmployees.Name = "btnImportEmployees";
            this.btnImportEmployees.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnImportEmployees_ItemClick);
            this.btnWiz.Caption = "Import Wizard";
            this.btnWiz.Id = 7;
            this.btnWiz.Name = "btnWiz";
            this.btnWiz.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnWiz_ItemClick);
            // 
            // openFileDialogSIMS, openFileDialogMIS
            // 
            this.openFileDialogSIMS.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*";
            this.openFileDialogMIS.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*";
            // 
            // chkHeader, chkDelete
            // 
            this.chkHeader.Location = new System.Drawing.Point(12, 36);
            this.chkHeader.Name = "chkHeader";
            this.chkHeader.Properties.Caption = "The file has a header row";
            this.chkHeader.Size = new System.Drawing.Size(200, 19);
            this.chkDelete.Location = new System.Drawing.Point(220, 36);
            this.chkDelete.Name = "chkDelete";
            this.chkDelete.Properties.Caption = "Clear the table before importing";
            this.chkDelete.Size = new System.Drawing.Size(220, 19);
            // 
            // lblStockCategory, txtStockCategory
            // 
            this.lblStockCategory.Location = new System.Drawing.Point(460, 39);
            this.lblStockCategory.Name = "lblStockCategory";
            this.lblStockCategory.Text = "Stock Category:";
            this.txtStockCategory.Location = new System.Drawing.Point(550, 36);
            this.txtStockCategory.Name = "txtStockCategory";
            this.txtStockCategory.Properties.DataSource = this.bsStockCat;
            this.txtStockCategory.Properties.DisplayMember = "Name";
            this.txtStockCategory.Properties.ValueMember = "ID";
            this.txtStockCategory.Size = new System.Drawing.Size(200, 20);
            this.txtStockCategory.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.txtStockCategory_Closed);
            // 
            // pbImport
            // 
            this.pbImport.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pbImport.Name = "pbImport";
            this.pbImport.Size = new System.Drawing.Size(900, 22);
            // 
            // xdgCustomers
            // 
            this.xdgCustomers.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgCustomers.DataSource = this.bsCustomers;
            this.xdgCustomers.Location = new System.Drawing.Point(0, 64);
            this.xdgCustomers.MainView = this.gvwCustomers;
            this.xdgCustomers.Name = "xdgCustomers";
            this.xdgCustomers.Size = new System.Drawing.Size(900, 414);
            this.xdgCustomers.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwCustomers});
            this.gvwCustomers.GridControl = this.xdgCustomers;
            this.gvwCustomers.Name = "gvwCustomers";
            // 
            // xdgEquip
            // 
            this.xdgEquip.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgEquip.DataSource = this.bsEquipment;
            this.xdgEquip.Location = new System.Drawing.Point(0, 64);
            this.xdgEquip.MainView = this.gvwEquip;
            this.xdgEquip.Name = "xdgEquip";
            this.xdgEquip.Size = new System.Drawing.Size(900, 414);
            this.xdgEquip.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwEquip});
            this.gvwEquip.GridControl = this.xdgEquip;
            this.gvwEquip.Name = "gvwEquip";
            // 
            // xdgJobs
            // 
            this.xdgJobs.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgJobs.DataSource = this.bsJobs;
            this.xdgJobs.Location = new System.Drawing.Point(0, 64);
            this.xdgJobs.MainView = this.gvwJobs;
            this.xdgJobs.Name = "xdgJobs";
            this.xdgJobs.Size = new System.Drawing.Size(900, 414);
            this.xdgJobs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobs});
            this.gvwJobs.GridControl = this.xdgJobs;
            this.gvwJobs.Name = "gvwJobs";
            // 
            // xdgStock
            // 
            this.xdgStock.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgStock.DataSource = this.bsStock;
            this.xdgStock.Location = new System.Drawing.Point(0, 64);
            this.xdgStock.MainView = this.gvwStock;
            this.xdgStock.Name = "xdgStock";
            this.xdgStock.Size = new System.Drawing.Size(900, 414);
            this.xdgStock.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwStock});
            this.gvwStock.GridControl = this.xdgStock;
            this.gvwStock.Name = "gvwStock";
            // 
            // xdgProjects
            // 
            this.xdgProjects.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgProjects.DataSource = this.bsProjects;
            this.xdgProjects.Location = new System.Drawing.Point(0, 64);
            this.xdgProjects.MainView = this.gvwProjects;
            this.xdgProjects.Name = "xdgProjects";
            this.xdgProjects.Size = new System.Drawing.Size(900, 414);
            this.xdgProjects.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwProjects});
            this.gvwProjects.GridControl = this.xdgProjects;
            this.gvwProjects.Name = "gvwProjects";
            // 
            // xdgEmployees
            // 
            this.xdgEmployees.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.xdgEmployees.DataSource = this.bsEmployees;
            this.xdgEmployees.Location = new System.Drawing.Point(0, 64);
            this.xdgEmployees.MainView = this.gvwEmployees;
            this.xdgEmployees.Name = "xdgEmployees";
            this.xdgEmployees.Size = new System.Drawing.Size(900, 414);
            this.xdgEmployees.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwEmployees});
            this.gvwEmployees.GridControl = this.xdgEmployees;
            this.gvwEmployees.Name = "gvwEmployees";
            // 
            // ImportCSV
            // 
            this.ClientSize = new System.Drawing.Size(900, 500);
            this.Controls.Add(this.xdgCustomers);
            this.Controls.Add(this.xdgEquip);
            this.Controls.Add(this.xdgJobs);
            this.Controls.Add(this.xdgStock);
            this.Controls.Add(this.xdgProjects);
            this.Controls.Add(this.xdgEmployees);
            this.Controls.Add(this.chkHeader);
            this.Controls.Add(this.chkDelete);
            this.Controls.Add(this.lblStockCategory);
            this.Controls.Add(this.txtStockCategory);
            this.Controls.Add(this.pbImport);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "ImportCSV";
            this.Text = "Import";
            this.Load += new System.EventHandler(this.ImportCSV_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
