namespace NorlaVio.UserInterface
{
    partial class ManageRosters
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

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ManageRosters));
            DevExpress.XtraScheduler.TimeRuler timeRuler1 = new DevExpress.XtraScheduler.TimeRuler();
            DevExpress.XtraScheduler.TimeRuler timeRuler2 = new DevExpress.XtraScheduler.TimeRuler();
            this.splitContainerControl1 = new DevExpress.XtraEditors.SplitContainerControl();
            this.resourcesTree = new DevExpress.XtraScheduler.UI.ResourcesTree();
            this.colAKA = new DevExpress.XtraScheduler.Native.ResourceTreeColumn();
            this.lupEmployee = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.lupEmployees = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupCrew = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCrews = new System.Windows.Forms.BindingSource(this.components);
            this.schedulerControl = new DevExpress.XtraScheduler.SchedulerControl();
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.beeCrew = new DevExpress.XtraBars.BarEditItem();
            this.xcbCrew = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.barCrewTypes = new DevExpress.XtraBars.BarEditItem();
            this.barCrewTypesMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCrewTypes = new System.Windows.Forms.BindingSource(this.components);
            this.barShifts = new DevExpress.XtraBars.BarEditItem();
            this.barShiftsMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsShifts = new System.Windows.Forms.BindingSource(this.components);
            this.beeViews = new DevExpress.XtraBars.BarEditItem();
            this.rdgViews = new DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.repositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.schedulerStorage = new DevExpress.XtraScheduler.SchedulerStorage(this.components);
            this.bsRosters = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).BeginInit();
            this.splitContainerControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.resourcesTree)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrew)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerControl)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barCrewTypesMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrewTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barShiftsMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rdgViews)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerStorage)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRosters)).BeginInit();
            this.SuspendLayout();
            // 
            // splitContainerControl1
            // 
            resources.ApplyResources(this.splitContainerControl1, "splitContainerControl1");
            this.splitContainerControl1.Name = "splitContainerControl1";
            this.splitContainerControl1.Panel1.Controls.Add(this.resourcesTree);
            resources.ApplyResources(this.splitContainerControl1.Panel1, "splitContainerControl1.Panel1");
            this.splitContainerControl1.Panel2.Controls.Add(this.schedulerControl);
            resources.ApplyResources(this.splitContainerControl1.Panel2, "splitContainerControl1.Panel2");
            this.splitContainerControl1.SplitterPosition = 236;
            // 
            // resourcesTree
            // 
            resources.ApplyResources(this.resourcesTree, "resourcesTree");
            this.resourcesTree.Columns.AddRange(new DevExpress.XtraTreeList.Columns.TreeListColumn[] {
            this.colAKA});
            this.resourcesTree.Name = "resourcesTree";
            this.resourcesTree.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEmployee,
            this.lupEmployees,
            this.lupCrew});
            this.resourcesTree.SchedulerControl = this.schedulerControl;
            // 
            // colAKA
            // 
            resources.ApplyResources(this.colAKA, "colAKA");
            this.colAKA.FieldName = "AKA";
            this.colAKA.Name = "colAKA";
            // 
            // lupEmployee
            // 
            resources.ApplyResources(this.lupEmployee, "lupEmployee");
            this.lupEmployee.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("lupEmployee.Buttons"))))});
            this.lupEmployee.DataSource = this.bsEmployees;
            this.lupEmployee.DisplayMember = "AKA";
            this.lupEmployee.Name = "lupEmployee";
            this.lupEmployee.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // lupEmployees
            // 
            resources.ApplyResources(this.lupEmployees, "lupEmployees");
            this.lupEmployees.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("lupEmployees.Buttons"))))});
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.ValueMember = "ID";
            // 
            // lupCrew
            // 
            resources.ApplyResources(this.lupCrew, "lupCrew");
            this.lupCrew.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("lupCrew.Buttons"))))});
            this.lupCrew.DataSource = this.bsCrews;
            this.lupCrew.DisplayMember = "Name";
            this.lupCrew.Name = "lupCrew";
            this.lupCrew.ValueMember = "ID";
            // 
            // bsCrews
            // 
            this.bsCrews.DataSource = typeof(NorlaVio.BusinessEntities.Crew);
            // 
            // schedulerControl
            // 
            this.schedulerControl.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline;
            resources.ApplyResources(this.schedulerControl, "schedulerControl");
            this.schedulerControl.GroupType = DevExpress.XtraScheduler.SchedulerGroupType.Resource;
            this.schedulerControl.LookAndFeel.UseDefaultLookAndFeel = false;
            this.schedulerControl.MenuManager = this.barManager;
            this.schedulerControl.Name = "schedulerControl";
            this.schedulerControl.Start = new System.DateTime(2012, 4, 5, 0, 0, 0, 0);
            this.schedulerControl.Storage = this.schedulerStorage;
            timeRuler1.TimeZone.Id = DevExpress.XtraScheduler.TimeZoneId.EasternAustralia;
            timeRuler1.UseClientTimeZone = false;
            this.schedulerControl.Views.DayView.TimeRulers.Add(timeRuler1);
            timeRuler2.TimeZone.Id = DevExpress.XtraScheduler.TimeZoneId.EasternAustralia;
            timeRuler2.UseClientTimeZone = false;
            this.schedulerControl.Views.WorkWeekView.TimeRulers.Add(timeRuler2);
            this.schedulerControl.AppointmentDrop += new DevExpress.XtraScheduler.AppointmentDragEventHandler(this.schedulerControl_AppointmentDrop);
            this.schedulerControl.EditAppointmentFormShowing += new DevExpress.XtraScheduler.AppointmentFormEventHandler(this.schedulerControl_EditAppointmentFormShowing);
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
            this.btnPrint,
            this.btnClose,
            this.beeCrew,
            this.beeViews,
            this.barCrewTypes,
            this.barShifts,
            this.btnDelete});
            this.barManager.MaxItemId = 13;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.xcbCrew,
            this.rdgViews,
            this.repositoryItemTextEdit1,
            this.barCrewTypesMgr,
            this.barShiftsMgr});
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
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.beeCrew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barCrewTypes, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barShifts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.beeViews),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            resources.ApplyResources(this.bar1, "bar1");
            // 
            // btnRefresh
            // 
            resources.ApplyResources(this.btnRefresh, "btnRefresh");
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            resources.ApplyResources(this.btnNew, "btnNew");
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNew_ItemClick);
            // 
            // btnPrint
            // 
            resources.ApplyResources(this.btnPrint, "btnPrint");
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            // 
            // beeCrew
            // 
            resources.ApplyResources(this.beeCrew, "beeCrew");
            this.beeCrew.Edit = this.xcbCrew;
            this.beeCrew.Id = 6;
            this.beeCrew.Name = "beeCrew";
            this.beeCrew.EditValueChanged += new System.EventHandler(this.beeCrew_EditValueChanged);
            // 
            // xcbCrew
            // 
            resources.ApplyResources(this.xcbCrew, "xcbCrew");
            this.xcbCrew.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("xcbCrew.Buttons"))))});
            this.xcbCrew.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("xcbCrew.Columns"), resources.GetString("xcbCrew.Columns1"), ((int)(resources.GetObject("xcbCrew.Columns2"))), ((DevExpress.Utils.FormatType)(resources.GetObject("xcbCrew.Columns3"))), resources.GetString("xcbCrew.Columns4"), ((bool)(resources.GetObject("xcbCrew.Columns5"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("xcbCrew.Columns6")))),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("xcbCrew.Columns7"), resources.GetString("xcbCrew.Columns8"), ((int)(resources.GetObject("xcbCrew.Columns9"))), ((DevExpress.Utils.FormatType)(resources.GetObject("xcbCrew.Columns10"))), resources.GetString("xcbCrew.Columns11"), ((bool)(resources.GetObject("xcbCrew.Columns12"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("xcbCrew.Columns13"))))});
            this.xcbCrew.DataSource = this.bsCrews;
            this.xcbCrew.DisplayMember = "Name";
            this.xcbCrew.DropDownRows = 10;
            this.xcbCrew.Name = "xcbCrew";
            this.xcbCrew.PopupWidth = 200;
            this.xcbCrew.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCrew.ValueMember = "ID";
            // 
            // barCrewTypes
            // 
            resources.ApplyResources(this.barCrewTypes, "barCrewTypes");
            this.barCrewTypes.Edit = this.barCrewTypesMgr;
            this.barCrewTypes.Id = 10;
            this.barCrewTypes.Name = "barCrewTypes";
            this.barCrewTypes.EditValueChanged += new System.EventHandler(this.barCrewTypes_EditValueChanged);
            // 
            // barCrewTypesMgr
            // 
            resources.ApplyResources(this.barCrewTypesMgr, "barCrewTypesMgr");
            this.barCrewTypesMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("barCrewTypesMgr.Buttons"))))});
            this.barCrewTypesMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barCrewTypesMgr.Columns"), resources.GetString("barCrewTypesMgr.Columns1"), ((int)(resources.GetObject("barCrewTypesMgr.Columns2"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barCrewTypesMgr.Columns3"))), resources.GetString("barCrewTypesMgr.Columns4"), ((bool)(resources.GetObject("barCrewTypesMgr.Columns5"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barCrewTypesMgr.Columns6")))),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barCrewTypesMgr.Columns7"), resources.GetString("barCrewTypesMgr.Columns8"), ((int)(resources.GetObject("barCrewTypesMgr.Columns9"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barCrewTypesMgr.Columns10"))), resources.GetString("barCrewTypesMgr.Columns11"), ((bool)(resources.GetObject("barCrewTypesMgr.Columns12"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barCrewTypesMgr.Columns13"))))});
            this.barCrewTypesMgr.DataSource = this.bsCrewTypes;
            this.barCrewTypesMgr.DisplayMember = "Description";
            this.barCrewTypesMgr.DropDownRows = 10;
            this.barCrewTypesMgr.Name = "barCrewTypesMgr";
            this.barCrewTypesMgr.PopupWidth = 150;
            this.barCrewTypesMgr.ValueMember = "ID";
            // 
            // bsCrewTypes
            // 
            this.bsCrewTypes.DataSource = typeof(NorlaVio.BusinessEntities.CrewType);
            // 
            // barShifts
            // 
            resources.ApplyResources(this.barShifts, "barShifts");
            this.barShifts.Edit = this.barShiftsMgr;
            this.barShifts.Id = 11;
            this.barShifts.Name = "barShifts";
            this.barShifts.EditValueChanged += new System.EventHandler(this.barShifts_EditValueChanged);
            // 
            // barShiftsMgr
            // 
            resources.ApplyResources(this.barShiftsMgr, "barShiftsMgr");
            this.barShiftsMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(((DevExpress.XtraEditors.Controls.ButtonPredefines)(resources.GetObject("barShiftsMgr.Buttons"))))});
            this.barShiftsMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barShiftsMgr.Columns"), resources.GetString("barShiftsMgr.Columns1"), ((int)(resources.GetObject("barShiftsMgr.Columns2"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barShiftsMgr.Columns3"))), resources.GetString("barShiftsMgr.Columns4"), ((bool)(resources.GetObject("barShiftsMgr.Columns5"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barShiftsMgr.Columns6")))),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barShiftsMgr.Columns7"), resources.GetString("barShiftsMgr.Columns8"), ((int)(resources.GetObject("barShiftsMgr.Columns9"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barShiftsMgr.Columns10"))), resources.GetString("barShiftsMgr.Columns11"), ((bool)(resources.GetObject("barShiftsMgr.Columns12"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barShiftsMgr.Columns13")))),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barShiftsMgr.Columns14"), resources.GetString("barShiftsMgr.Columns15"), ((int)(resources.GetObject("barShiftsMgr.Columns16"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barShiftsMgr.Columns17"))), resources.GetString("barShiftsMgr.Columns18"), ((bool)(resources.GetObject("barShiftsMgr.Columns19"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barShiftsMgr.Columns20")))),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("barShiftsMgr.Columns21"), resources.GetString("barShiftsMgr.Columns22"), ((int)(resources.GetObject("barShiftsMgr.Columns23"))), ((DevExpress.Utils.FormatType)(resources.GetObject("barShiftsMgr.Columns24"))), resources.GetString("barShiftsMgr.Columns25"), ((bool)(resources.GetObject("barShiftsMgr.Columns26"))), ((DevExpress.Utils.HorzAlignment)(resources.GetObject("barShiftsMgr.Columns27"))))});
            this.barShiftsMgr.DataSource = this.bsShifts;
            this.barShiftsMgr.DisplayMember = "ShiftName";
            this.barShiftsMgr.DropDownRows = 10;
            this.barShiftsMgr.Name = "barShiftsMgr";
            this.barShiftsMgr.PopupWidth = 200;
            this.barShiftsMgr.ValueMember = "ID";
            this.barShiftsMgr.KeyDown += new System.Windows.Forms.KeyEventHandler(this.barShiftsMgr_KeyDown);
            // 
            // bsShifts
            // 
            this.bsShifts.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // beeViews
            // 
            resources.ApplyResources(this.beeViews, "beeViews");
            this.beeViews.Edit = this.rdgViews;
            this.beeViews.Id = 8;
            this.beeViews.Name = "beeViews";
            // 
            // rdgViews
            // 
            this.rdgViews.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("rdgViews.Items"), resources.GetString("rdgViews.Items1")),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("rdgViews.Items2"), resources.GetString("rdgViews.Items3")),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("rdgViews.Items4"), resources.GetString("rdgViews.Items5")),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("rdgViews.Items6"), resources.GetString("rdgViews.Items7")),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("rdgViews.Items8"), resources.GetString("rdgViews.Items9"))});
            this.rdgViews.Name = "rdgViews";
            this.rdgViews.Click += new System.EventHandler(this.rdgViews_Click);
            // 
            // btnDelete
            // 
            resources.ApplyResources(this.btnDelete, "btnDelete");
            this.btnDelete.Id = 12;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            resources.ApplyResources(this.btnClose, "btnClose");
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            resources.ApplyResources(this.barDockControlTop, "barDockControlTop");
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            resources.ApplyResources(this.barDockControlBottom, "barDockControlBottom");
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            resources.ApplyResources(this.barDockControlLeft, "barDockControlLeft");
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            resources.ApplyResources(this.barDockControlRight, "barDockControlRight");
            // 
            // repositoryItemTextEdit1
            // 
            resources.ApplyResources(this.repositoryItemTextEdit1, "repositoryItemTextEdit1");
            this.repositoryItemTextEdit1.Name = "repositoryItemTextEdit1";
            // 
            // schedulerStorage
            // 
            this.schedulerStorage.Appointments.DataSource = this.bsRosters;
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.SystemColors.Window, "None", "&None"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.Pink, "Important", "&Important"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(168)))), ((int)(((byte)(213)))), ((int)(((byte)(255))))), "Business", "&Business"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(193)))), ((int)(((byte)(244)))), ((int)(((byte)(156))))), "Personal", "&Personal"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(228)))), ((int)(((byte)(199))))), "Vacation", "&Vacation"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(244)))), ((int)(((byte)(206)))), ((int)(((byte)(147))))), "Must Attend", "Must &Attend"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(199)))), ((int)(((byte)(244)))), ((int)(((byte)(255))))), "Travel Required", "&Travel Required"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(219)))), ((int)(((byte)(152))))), "Needs Preparation", "&Needs Preparation"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(224)))), ((int)(((byte)(207)))), ((int)(((byte)(233))))), "Birthday", "&Birthday"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(141)))), ((int)(((byte)(233)))), ((int)(((byte)(223))))), "Anniversary", "&Anniversary"));
            this.schedulerStorage.Appointments.Labels.Add(new DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(165))))), "Phone Call", "Phone &Call"));
            this.schedulerStorage.Appointments.Mappings.AppointmentId = "ID";
            this.schedulerStorage.Appointments.Mappings.Description = "Description";
            this.schedulerStorage.Appointments.Mappings.End = "EndTime";
            this.schedulerStorage.Appointments.Mappings.Label = "Label";
            this.schedulerStorage.Appointments.Mappings.Location = "Location";
            this.schedulerStorage.Appointments.Mappings.RecurrenceInfo = "RecurrenceInfo";
            this.schedulerStorage.Appointments.Mappings.ReminderInfo = "ReminderInfo";
            this.schedulerStorage.Appointments.Mappings.ResourceId = "EmployeeID";
            this.schedulerStorage.Appointments.Mappings.Start = "StartTime";
            this.schedulerStorage.Appointments.Mappings.Status = "Status";
            this.schedulerStorage.Appointments.Mappings.Subject = "Subject";
            this.schedulerStorage.Resources.DataSource = this.bsEmployees;
            this.schedulerStorage.Resources.Mappings.Caption = "AKA";
            this.schedulerStorage.Resources.Mappings.Id = "ID";
            this.schedulerStorage.AppointmentsChanged += new DevExpress.XtraScheduler.PersistentObjectsEventHandler(this.schedulerStorage_AppointmentsChanged);
            this.schedulerStorage.AppointmentsDeleted += new DevExpress.XtraScheduler.PersistentObjectsEventHandler(this.schedulerStorage_AppointmentsDeleted);
            // 
            // bsRosters
            // 
            this.bsRosters.DataSource = typeof(NorlaVio.BusinessEntities.Roster);
            // 
            // ManageRosters
            // 
            resources.ApplyResources(this, "$this");
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.splitContainerControl1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.MinimizeBox = false;
            this.Name = "ManageRosters";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.ManageRosters_Load);
            ((System.ComponentModel.ISupportInitialize)(this.splitContainerControl1)).EndInit();
            this.splitContainerControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.resourcesTree)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrew)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerControl)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barCrewTypesMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrewTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barShiftsMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rdgViews)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerStorage)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRosters)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.BindingSource bsRosters;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraScheduler.SchedulerControl schedulerControl;
        private DevExpress.XtraScheduler.SchedulerStorage schedulerStorage;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraScheduler.UI.ResourcesTree resourcesTree;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private System.Windows.Forms.BindingSource bsCrews;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployee;
        private DevExpress.XtraEditors.SplitContainerControl splitContainerControl1;
        private DevExpress.XtraScheduler.Native.ResourceTreeColumn colAKA;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCrew;
        private DevExpress.XtraBars.BarEditItem beeCrew;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit xcbCrew;
        private DevExpress.XtraBars.BarEditItem beeViews;
        private DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup rdgViews;
        private DevExpress.XtraBars.BarEditItem barCrewTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barCrewTypesMgr;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit repositoryItemTextEdit1;
        private System.Windows.Forms.BindingSource bsCrewTypes;
        private System.Windows.Forms.BindingSource bsShifts;
        private DevExpress.XtraBars.BarEditItem barShifts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barShiftsMgr;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
    }
}
