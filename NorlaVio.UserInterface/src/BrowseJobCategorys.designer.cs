using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;
using DevExpress.XtraScheduler;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    partial class BrowseJobCategorys
    {
        #region Private Data Members

        private IContainer components;
        private BindingSource bsJobCategorys;
        private BarManager barManager;
        private Bar bar1;
        private BarButtonItem btnRefresh;
        private BarButtonItem btnNew;
        private BarButtonItem btnDelete;
        private BarButtonItem btnPrint;
        private BarButtonItem btnClose;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colJobType;
        private BindingSource bsJobTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit jobTypelup;

        #endregion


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
            components = new Container();
            bsJobCategorys = new BindingSource(components);
            barManager = new BarManager(components);
            bar1 = new Bar();
            btnRefresh = new BarButtonItem();
            btnNew = new BarButtonItem();
            btnDelete = new BarButtonItem();
            btnPrint = new BarButtonItem();
            btnClose = new BarButtonItem();
            barDockControlTop = new BarDockControl();
            barDockControlBottom = new BarDockControl();
            barDockControlLeft = new BarDockControl();
            barDockControlRight = new BarDockControl();
            xdg = new DevExpress.XtraGrid.GridControl();
            gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            colID = new DevExpress.XtraGrid.Columns.GridColumn();
            colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            colJobType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsJobTypes = new BindingSource(this.components);
            this.jobTypelup = new RepositoryItemLookUpEdit();
            ((ISupportInitialize)bsJobCategorys).BeginInit();
            ((ISupportInitialize)barManager).BeginInit();
            ((ISupportInitialize)xdg).BeginInit();
            ((ISupportInitialize)gvw).BeginInit();
             ((ISupportInitialize)this.bsJobTypes).BeginInit();
             ((ISupportInitialize)this.jobTypelup).BeginInit();
            SuspendLayout();
            // 
            // bsJobCategorys
            // 
            bsJobCategorys.DataSource = typeof (JobCategory);
            // 
            // barManager
            // 
            barManager.Bars.AddRange(new Bar[]
                                         {bar1});
            barManager.DockControls.Add(barDockControlTop);
            barManager.DockControls.Add(barDockControlBottom);
            barManager.DockControls.Add(barDockControlLeft);
            barManager.DockControls.Add(barDockControlRight);
            barManager.Form = this;
            barManager.Items.AddRange(new BarItem[]
                                          {btnRefresh, btnNew, btnDelete, btnPrint, btnClose});
            barManager.MaxItemId = 6;
            // 
            // bar1
            // 
            bar1.BarName = "Tools";
            bar1.DockCol = 0;
            bar1.DockRow = 0;
            bar1.DockStyle = BarDockStyle.Top;
            bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[]
                                               {
                                                   new LinkPersistInfo(btnRefresh), new LinkPersistInfo(btnNew), 
                                                   new LinkPersistInfo(btnDelete), new LinkPersistInfo(btnPrint), 
                                                   new LinkPersistInfo(btnClose)
                                               });
            bar1.OptionsBar.UseWholeRow = true;
            bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            btnRefresh.Caption = "Refresh";
            btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            btnRefresh.Id = 0;
            btnRefresh.Name = "btnRefresh";
            btnRefresh.ItemClick += btnRefresh_ItemClick;
            // 
            // btnNew
            // 
            btnNew.Caption = "New";
            btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            btnNew.Id = 0;
            btnNew.Name = "btnNew";
            btnNew.ItemClick += btnAdd_ItemClick;
            // 
            // btnDelete
            // 
            btnDelete.Caption = "Delete";
            btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            btnDelete.Id = 0;
            btnDelete.Name = "btnDelete";
            btnDelete.ItemClick += btnDelete_ItemClick;
            // 
            // btnPrint
            // 
            btnPrint.Caption = "Print";
            btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            btnPrint.Id = 0;
            btnPrint.Name = "btnPrint";
            btnPrint.ItemClick += btnPrint_ItemClick;
            // 
            // btnClose
            // 
            btnClose.Alignment = BarItemLinkAlignment.Right;
            btnClose.Caption = "Close";
            btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            btnClose.Id = 0;
            btnClose.Name = "btnClose";
            btnClose.ItemClick += btnClose_ItemClick;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Size = new Size(425, 39);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 429);
            barDockControlBottom.Size = new Size(425, 0);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 39);
            barDockControlLeft.Size = new Size(0, 390);
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(425, 39);
            barDockControlRight.Size = new Size(0, 390);
            // 
            // xdg
            // 
            xdg.DataSource = bsJobCategorys;
            xdg.Dock = DockStyle.Fill;
            xdg.Location = new Point(0, 39);
            xdg.MainView = gvw;
            xdg.MenuManager = barManager;
            xdg.Name = "xdg";
            xdg.RepositoryItems.AddRange(new RepositoryItem[] { this.jobTypelup});
            xdg.Size = new Size(425, 390);
            xdg.TabIndex = 10;
            xdg.ViewCollection.AddRange(new BaseView[]
                                            {gvw});
            // 
            // gvw
            // 
            gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.NoWrap;
            gvw.ColumnPanelRowHeight = 35;
            gvw.Columns.AddRange(new GridColumn[]
                                     {colID, colDescription, colJobType});
            gvw.FocusRectStyle = DrawFocusRectStyle.CellFocus;
            gvw.GridControl = xdg;
            gvw.GroupFormat = "[#image]{1} {2}";
            gvw.Name = "gvw";
            gvw.OptionsBehavior.AllowIncrementalSearch = true;
            gvw.OptionsBehavior.Editable = false;
            gvw.OptionsView.ColumnAutoWidth = false;
            gvw.OptionsView.EnableAppearanceEvenRow = true;
            gvw.OptionsView.EnableAppearanceOddRow = true;
            gvw.OptionsView.ShowFooter = true;
            gvw.DoubleClick += gvw_DoubleClick;
            // 
            // colID
            // 
            colID.FieldName = "ID";
            colID.Name = "colID";
            colID.Width = 100;
            // 
            // colDescription
            // 
            colDescription.Caption = "Description";
            colDescription.FieldName = "Description";
            colDescription.Name = "colDescription";
            colDescription.Visible = true;
            colDescription.VisibleIndex = 0;
            colDescription.Width = 239;
            // 
            // colJobType
            // 
            colJobType.Caption = "JobType";
            colJobType.ColumnEdit = this.jobTypelup;
            colJobType.FieldName = "JobType";
            colJobType.Name = "colJobType";
            colJobType.Visible = true;
            colJobType.VisibleIndex = 1;
            colJobType.Width = 168;

            // 
            // jobTypelup
            //
            this.bsJobTypes.DataSource = typeof(BusinessEntities.JobType);
            this.jobTypelup.AutoHeight = false;
            this.jobTypelup.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.jobTypelup.DataSource = this.bsJobTypes;
            this.jobTypelup.DisplayMember = "Description";
            this.jobTypelup.Name = "jobTypelup";
            this.jobTypelup.NullText = "";
            this.jobTypelup.ValueMember = "ID";
            //
            // BrowseJobCategorys
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(425, 429);
            ControlBox = false;
            Controls.Add(xdg);
            Controls.Add(barDockControlLeft);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Name = "BrowseJobCategorys";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Browse Job Categories";
            Load += BrowseJobCategorys_Load;
            ((ISupportInitialize)bsJobCategorys).EndInit();
            ((ISupportInitialize)barManager).EndInit();
            ((ISupportInitialize)xdg).EndInit();
            ((ISupportInitialize)gvw).EndInit();
            ((ISupportInitialize)this.bsJobTypes).EndInit();
            ((ISupportInitialize)this.jobTypelup).EndInit();
            ResumeLayout(false);
        }
    }
}
