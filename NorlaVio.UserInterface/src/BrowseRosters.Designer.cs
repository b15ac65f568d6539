namespace NorlaVio.UserInterface
{
    partial class BrowseRosters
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
            this.colEmployeeName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsEmployeeRosters = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barRoster = new DevExpress.XtraBars.BarEditItem();
            this.barRosterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsRosters = new System.Windows.Forms.BindingSource(this.components);
            this.barCrewTypeMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.btnNotify = new DevExpress.XtraBars.BarButtonItem();
            this.btnResend = new DevExpress.XtraBars.BarButtonItem();
            this.barReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuMealsByLocation = new DevExpress.XtraBars.BarButtonItem();
            this.mnuMealsByCrew = new DevExpress.XtraBars.BarButtonItem();
            this.mnuMealsByProject = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSpreadsheet = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.barEditItem1 = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemLookUpEdit3 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemTextEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTextEdit();
            this.lupReports = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemGridLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colEmployeeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStartDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEndDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSuburb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMobile = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTravelID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTravel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkTravel = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.colMealsID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMeal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkMeals = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.colAccommodationID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAccommodation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkAccommodation = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.colNotified = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkNotified = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.lupEmployee = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit2 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployeeRosters)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barRosterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRosters)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barCrewTypeMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupReports)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTravel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkMeals)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccommodation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotified)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).BeginInit();
            this.SuspendLayout();
            // 
            // colEmployeeName
            // 
            this.colEmployeeName.AppearanceCell.BackColor = System.Drawing.Color.AliceBlue;
            this.colEmployeeName.AppearanceCell.Options.UseBackColor = true;
            this.colEmployeeName.AppearanceHeader.BackColor = System.Drawing.Color.AliceBlue;
            this.colEmployeeName.AppearanceHeader.Options.UseBackColor = true;
            this.colEmployeeName.FieldName = "EmployeeName";
            this.colEmployeeName.Name = "colEmployeeName";
            this.colEmployeeName.Visible = true;
            this.colEmployeeName.VisibleIndex = 0;
            this.colEmployeeName.Width = 150;
            // 
            // bsEmployeeRosters
            // 
            this.bsEmployeeRosters.DataSource = typeof(NorlaVio.Presentation.PE.EmployeeRoster);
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
            this.barEditItem1,
            this.barRoster,
            this.btnNotify,
            this.barReports,
            this.mnuMealsByLocation,
            this.mnuMealsByCrew,
            this.mnuMealsByProject,
            this.btnResend,
            this.mnuSpreadsheet});
            this.barManager.MaxItemId = 20;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit3,
            this.repositoryItemTextEdit1,
            this.barRosterMgr,
            this.lupReports,
            this.barCrewTypeMgr});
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
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barRoster, (DevExpress.XtraBars.BarItemPaintStyle)(DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu | DevExpress.XtraBars.BarItemPaintStyle.Caption)),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.btnNotify, (DevExpress.XtraBars.BarItemPaintStyle)(DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu | DevExpress.XtraBars.BarItemPaintStyle.Caption)),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnResend),
            new DevExpress.XtraBars.LinkPersistInfo(this.barReports),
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
            this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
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
            // barRoster
            // 
            this.barRoster.Caption = "Roster: ";
            this.barRoster.Edit = this.barRosterMgr;
            this.barRoster.Id = 10;
            this.barRoster.Name = "barRoster";
            this.barRoster.Width = 193;
            // 
            // barRosterMgr
            // 
            this.barRosterMgr.AutoHeight = false;
            this.barRosterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.barRosterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RosterName", "Roster Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.barRosterMgr.DataSource = this.bsRosters;
            this.barRosterMgr.DisplayMember = "RosterName";
            this.barRosterMgr.DropDownRows = 15;
            this.barRosterMgr.Name = "barRosterMgr";
            this.barRosterMgr.NullText = "";
            this.barRosterMgr.PopupWidth = 250;
            this.barRosterMgr.ValueMember = "ID";
            this.barRosterMgr.EditValueChanged += new System.EventHandler(this.barRosterMgr_EditValueChanged);
            // 
            // bsRosters
            // 
            this.bsRosters.DataSource = typeof(NorlaVio.BusinessEntities.Roster);
            // 
            // barCrewTypeMgr
            // 
            this.barCrewTypeMgr.AutoHeight = false;
            this.barCrewTypeMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.barCrewTypeMgr.DisplayMember = "Description";
            this.barCrewTypeMgr.DropDownRows = 15;
            this.barCrewTypeMgr.Name = "barCrewTypeMgr";
            this.barCrewTypeMgr.NullText = "";
            this.barCrewTypeMgr.PopupWidth = 150;
            this.barCrewTypeMgr.ValueMember = "ID";
            // 
            // btnNotify
            // 
            this.btnNotify.Border = DevExpress.XtraEditors.Controls.BorderStyles.Office2003;
            this.btnNotify.Caption = "Send Notification";
            this.btnNotify.Id = 11;
            this.btnNotify.Name = "btnNotify";
            this.btnNotify.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNotify_ItemClick);
            // 
            // btnResend
            // 
            this.btnResend.Border = DevExpress.XtraEditors.Controls.BorderStyles.Office2003;
            this.btnResend.Caption = "Resend";
            this.btnResend.Id = 17;
            this.btnResend.Name = "btnResend";
            this.btnResend.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnResend_ItemClick);
            // 
            // barReports
            // 
            this.barReports.Caption = "Reports";
            this.barReports.Id = 13;
            this.barReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuMealsByLocation),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuMealsByCrew),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuMealsByProject),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSpreadsheet)});
            this.barReports.Name = "barReports";
            // 
            // mnuMealsByLocation
            // 
            this.mnuMealsByLocation.Caption = "Meals by Location";
            this.mnuMealsByLocation.Id = 14;
            this.mnuMealsByLocation.Name = "mnuMealsByLocation";
            this.mnuMealsByLocation.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuMealsByLocation_ItemClick);
            // 
            // mnuMealsByCrew
            // 
            this.mnuMealsByCrew.Caption = "Meals by Crew";
            this.mnuMealsByCrew.Id = 15;
            this.mnuMealsByCrew.Name = "mnuMealsByCrew";
            this.mnuMealsByCrew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuMealsByCrew_ItemClick);
            // 
            // mnuMealsByProject
            // 
            this.mnuMealsByProject.Caption = "Meals by Project";
            this.mnuMealsByProject.Id = 16;
            this.mnuMealsByProject.Name = "mnuMealsByProject";
            this.mnuMealsByProject.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuMealsByProject_ItemClick);
            // 
            // mnuSpreadsheet
            // 
            this.mnuSpreadsheet.Caption = "Spreadsheet";
            this.mnuSpreadsheet.Id = 18;
            this.mnuSpreadsheet.Name = "mnuSpreadsheet";
            this.mnuSpreadsheet.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuSpreadsheet_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Far;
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
            this.barDockControlTop.Size = new System.Drawing.Size(1224, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 718);
            this.barDockControlBottom.Size = new System.Drawing.Size(1224, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 39);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 679);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1224, 39);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 679);
            // 
            // barEditItem1
            // 
            this.barEditItem1.Caption = "Roster: ";
            this.barEditItem1.Edit = this.repositoryItemLookUpEdit3;
            this.barEditItem1.Id = 7;
            this.barEditItem1.Name = "barEditItem1";
            // 
            // repositoryItemLookUpEdit3
            // 
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            // 
            // repositoryItemTextEdit1
            // 
            this.repositoryItemTextEdit1.AutoHeight = false;
            this.repositoryItemTextEdit1.Name = "repositoryItemTextEdit1";
            // 
            // lupReports
            // 
            this.lupReports.AutoHeight = false;
            this.lupReports.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupReports.Name = "lupReports";
            // 
            // repositoryItemGridLookUpEdit1View
            // 
            this.repositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.repositoryItemGridLookUpEdit1View.Name = "repositoryItemGridLookUpEdit1View";
            this.repositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.repositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsEmployeeRosters;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 39);
            this.xdg.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEmployee,
            this.repositoryItemLookUpEdit1,
            this.repositoryItemLookUpEdit2,
            this.chkTravel,
            this.chkMeals,
            this.chkAccommodation,
            this.chkNotified});
            this.xdg.Size = new System.Drawing.Size(1224, 679);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(198)))), ((int)(((byte)(198)))), ((int)(((byte)(215)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White;
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(124)))), ((int)(((byte)(124)))), ((int)(((byte)(148)))));
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(178)))), ((int)(((byte)(180)))), ((int)(((byte)(191)))));
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvw.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupRow.Options.UseFont = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(153)))), ((int)(((byte)(182)))));
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(243)))), ((int)(((byte)(244)))), ((int)(((byte)(250)))));
            this.gvw.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(218)))), ((int)(((byte)(219)))), ((int)(((byte)(226)))));
            this.gvw.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(133)))), ((int)(((byte)(131)))), ((int)(((byte)(161)))));
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.Options.UseForeColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(250)))), ((int)(((byte)(253)))));
            this.gvw.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(165)))), ((int)(((byte)(177)))));
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(197)))), ((int)(((byte)(205)))));
            this.gvw.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(164)))), ((int)(((byte)(188)))));
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colEmployeeID,
            this.colEmployeeName,
            this.colStartDate,
            this.colEndDate,
            this.colSuburb,
            this.colMobile,
            this.colTravelID,
            this.colTravel,
            this.colMealsID,
            this.colMeal,
            this.colAccommodationID,
            this.colAccommodation,
            this.colNotified});
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colEmployeeName, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colEmployeeID
            // 
            this.colEmployeeID.FieldName = "EmployeeID";
            this.colEmployeeID.Name = "colEmployeeID";
            // 
            // colStartDate
            // 
            this.colStartDate.FieldName = "StartDate";
            this.colStartDate.Name = "colStartDate";
            this.colStartDate.Visible = true;
            this.colStartDate.VisibleIndex = 1;
            this.colStartDate.Width = 94;
            // 
            // colEndDate
            // 
            this.colEndDate.FieldName = "EndDate";
            this.colEndDate.Name = "colEndDate";
            this.colEndDate.Visible = true;
            this.colEndDate.VisibleIndex = 2;
            this.colEndDate.Width = 100;
            // 
            // colSuburb
            // 
            this.colSuburb.Caption = "Town/Suburb";
            this.colSuburb.FieldName = "Suburb";
            this.colSuburb.Name = "colSuburb";
            this.colSuburb.Visible = true;
            this.colSuburb.VisibleIndex = 3;
            this.colSuburb.Width = 166;
            // 
            // colMobile
            // 
            this.colMobile.FieldName = "Mobile";
            this.colMobile.Name = "colMobile";
            this.colMobile.Visible = true;
            this.colMobile.VisibleIndex = 4;
            this.colMobile.Width = 93;
            // 
            // colTravelID
            // 
            this.colTravelID.Caption = "Travel";
            this.colTravelID.Name = "colTravelID";
            // 
            // colTravel
            // 
            this.colTravel.Caption = "Travel Arranged";
            this.colTravel.ColumnEdit = this.chkTravel;
            this.colTravel.FieldName = "TravelBooking";
            this.colTravel.Name = "colTravel";
            this.colTravel.Visible = true;
            this.colTravel.VisibleIndex = 5;
            this.colTravel.Width = 100;
            // 
            // chkTravel
            // 
            this.chkTravel.AutoHeight = false;
            this.chkTravel.Name = "chkTravel";
            // 
            // colMealsID
            // 
            this.colMealsID.Caption = "Meals";
            this.colMealsID.FieldName = "MealsBookingID";
            this.colMealsID.Name = "colMealsID";
            // 
            // colMeal
            // 
            this.colMeal.Caption = "Meals Arranged";
            this.colMeal.ColumnEdit = this.chkMeals;
            this.colMeal.FieldName = "MealsBooking";
            this.colMeal.Name = "colMeal";
            this.colMeal.Visible = true;
            this.colMeal.VisibleIndex = 6;
            this.colMeal.Width = 92;
            // 
            // chkMeals
            // 
            this.chkMeals.AutoHeight = false;
            this.chkMeals.Name = "chkMeals";
            // 
            // colAccommodationID
            // 
            this.colAccommodationID.Caption = "Accommodation";
            this.colAccommodationID.FieldName = "AccommodationBookingID";
            this.colAccommodationID.Name = "colAccommodationID";
            // 
            // colAccommodation
            // 
            this.colAccommodation.Caption = "Accommodation Arranged";
            this.colAccommodation.ColumnEdit = this.chkAccommodation;
            this.colAccommodation.FieldName = "AccommodationBooking";
            this.colAccommodation.Name = "colAccommodation";
            this.colAccommodation.Visible = true;
            this.colAccommodation.VisibleIndex = 7;
            this.colAccommodation.Width = 135;
            // 
            // chkAccommodation
            // 
            this.chkAccommodation.AutoHeight = false;
            this.chkAccommodation.Name = "chkAccommodation";
            // 
            // colNotified
            // 
            this.colNotified.Caption = "SMS Sent";
            this.colNotified.ColumnEdit = this.chkNotified;
            this.colNotified.FieldName = "NotificationSent";
            this.colNotified.Name = "colNotified";
            this.colNotified.Visible = true;
            this.colNotified.VisibleIndex = 8;
            this.colNotified.Width = 68;
            // 
            // chkNotified
            // 
            this.chkNotified.AccessibleDescription = "chkNotified";
            this.chkNotified.AutoHeight = false;
            this.chkNotified.Name = "chkNotified";
            // 
            // lupEmployee
            // 
            this.lupEmployee.AutoHeight = false;
            this.lupEmployee.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployee.DisplayMember = "AKA";
            this.lupEmployee.Name = "lupEmployee";
            this.lupEmployee.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit1
            // 
            this.repositoryItemLookUpEdit1.AutoHeight = false;
            this.repositoryItemLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit1.DisplayMember = "BookingNum";
            this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
            this.repositoryItemLookUpEdit1.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit2
            // 
            this.repositoryItemLookUpEdit2.AutoHeight = false;
            this.repositoryItemLookUpEdit2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit2.DisplayMember = "BookingNum";
            this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
            this.repositoryItemLookUpEdit2.ValueMember = "ID";
            // 
            // BrowseRosters
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1224, 718);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseRosters";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Browse Employee Bookings";
            this.Load += new System.EventHandler(this.BrowseRosters_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployeeRosters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barRosterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRosters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barCrewTypeMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemTextEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupReports)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTravel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkMeals)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccommodation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNotified)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
        private System.Windows.Forms.BindingSource bsEmployeeRosters;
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
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployee;
        private DevExpress.XtraGrid.Views.Grid.GridView repositoryItemGridLookUpEdit1View;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeName;
        private DevExpress.XtraGrid.Columns.GridColumn colStartDate;
        private DevExpress.XtraGrid.Columns.GridColumn colEndDate;
        private DevExpress.XtraGrid.Columns.GridColumn colSuburb;
        private DevExpress.XtraGrid.Columns.GridColumn colMobile;
        private DevExpress.XtraGrid.Columns.GridColumn colTravel;
        private DevExpress.XtraGrid.Columns.GridColumn colMeal;
        private DevExpress.XtraGrid.Columns.GridColumn colAccommodation;
        private System.Windows.Forms.BindingSource bsRosters;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraBars.BarEditItem barEditItem1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraBars.BarEditItem barRoster;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barRosterMgr;
        private DevExpress.XtraEditors.Repository.RepositoryItemTextEdit repositoryItemTextEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkTravel;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkMeals;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkAccommodation;
        private DevExpress.XtraGrid.Columns.GridColumn colNotified;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkNotified;
        private DevExpress.XtraGrid.Columns.GridColumn colTravelID;
        private DevExpress.XtraGrid.Columns.GridColumn colMealsID;
        private DevExpress.XtraGrid.Columns.GridColumn colAccommodationID;
        private DevExpress.XtraBars.BarButtonItem btnNotify;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupReports;
        private DevExpress.XtraBars.BarSubItem barReports;
        private DevExpress.XtraBars.BarButtonItem mnuMealsByLocation;
        private DevExpress.XtraBars.BarButtonItem mnuMealsByCrew;
        private DevExpress.XtraBars.BarButtonItem mnuMealsByProject;
        private DevExpress.XtraBars.BarButtonItem btnResend;
        private DevExpress.XtraBars.BarButtonItem mnuSpreadsheet;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barCrewTypeMgr;


    }
}
