/*
 * Shows transaction types in a read-only grid, with a toolbar to refresh, add, delete and close.
 * The grid is bound through a BindingSource to a list fetched from the business layer. The Load
 * event and each action that can change data end in RefreshData, which queries again and rebinds.
 * New opens the modal edit dialog with ID 0, while double-clicking a row opens it with that row's
 * ID. Delete and the double-click edit both read the focused row's ID into intID before acting on
 * it.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;


using System.Windows.Forms;

using DevExpress.XtraBars;
using DevExpress.XtraEditors;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Browse window for transaction types: loads them into a read-only grid and opens the edit
    /// dialog for new or existing entries.
    /// </summary>
    public class BrowseTransactionTypes : DevExpress.XtraEditors.XtraForm
    {
        // Member Variables
        private int intID;
        /// <summary>
        /// This field shares its name with the business-layer class, so calls to that class below
        /// use the fully qualified name.
        /// </summary>
        private List<TransactionType> TransactionTypes;

        private IContainer components;
        /// <summary>
        /// The grid binds to this BindingSource rather than to the list itself. At design time its
        /// DataSource is the entity type, so columns resolve by property name before any data
        /// loads.
        /// </summary>
        private BindingSource bsTransactionTypes;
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
        /// <summary>
        /// This is the grid's only view and is set non-editable, so changes go through the edit
        /// dialog, not in-place cell edits.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colTransactionTypeGroup;
        private DevExpress.XtraGrid.Columns.GridColumn colTransactionTypeDescrip;

        public BrowseTransactionTypes()
        {
            InitializeComponent();
        }

        private void BrowseTransactionTypes_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        private void RefreshData()
        {
            // Rebinding replaces the grid contents with a fresh query each time.
            TransactionTypes = NorlaVio.BusinessLogicLayer.TransactionTypes.Find();
            this.bsTransactionTypes.DataSource = TransactionTypes;
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The dialog is built with ID 0 here, while the double-click path passes the focused
            // row's ID.
            using (CRUDTransactionType crud = new CRUDTransactionType(0))
            {
                // ShowDialog blocks, so the reload below only runs after the dialog closes,
                // whatever its result.
                crud.ShowDialog();
            }

            RefreshData();
        }



        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 (No) is the default, so pressing Enter at the prompt cancels the delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Transaction Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                // With no focused row the cell value is null and Convert.ToInt32 yields 0.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID")); 
                TransactionType oTransactionType = NorlaVio.BusinessLogicLayer.TransactionTypes.FindByID(intID);

                if (NorlaVio.BusinessLogicLayer.TransactionTypes.Delete(oTransactionType))
                {
                    // The audit entry is written only when Delete reports success.
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE TransactionType: " + oTransactionType.ID.ToString());
                }
                // The grid is reloaded even when the delete fails.
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Close();
        }
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudTransactionType(sender, e);
        }

        private void CrudTransactionType(object sender, EventArgs e)
        {
            // Only a grid view sender opens the dialog; the ID comes from that view's focused row.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // The string "ID" must match colID's FieldName set in InitializeComponent, or no
                // row's value is found.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                using (CRUDTransactionType crud = new CRUDTransactionType(intID))
                {
                    crud.ShowDialog();
                }

                RefreshData();
            }
        }

        /// <summary>
        /// components owns the BindingSource and BarManager created with it, and base.Dispose
        /// releases the grid through the Controls collection.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// BeginInit and EndInit bracket the setup so the binding source, bar manager and grid
        /// apply their settings together. The Load handler wired at the end makes the first
        /// RefreshData run when the form loads. ControlBox is false, so the window has no title-bar
        /// buttons, and the toolbar's Close button is the on-screen way to close it.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsTransactionTypes = new BindingSource(this.components);
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.btnRefresh = new BarButtonItem();
            this.btnNew = new BarButtonItem();
            this.btnDelete = new BarButtonItem();
            this.btnPrint = new BarButtonItem();
            this.btnClose = new BarButtonItem();
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTransactionTypeGroup = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTransactionTypeDescrip = new DevExpress.XtraGrid.Columns.GridColumn();
            ((ISupportInitialize)(this.bsTransactionTypes)).BeginInit();
            ((ISupportInitialize)(this.barManager)).BeginInit();
            ((ISupportInitialize)(this.xdg)).BeginInit();
            ((ISupportInitialize)(this.gvw)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTransactionTypes
            // 
            this.bsTransactionTypes.DataSource = typeof(NorlaVio.BusinessEntities.TransactionType);
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnPrint, this.btnClose });
            this.barManager.MaxItemId = 6;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
                new LinkPersistInfo(this.btnRefresh),
                new LinkPersistInfo(this.btnNew),
                new LinkPersistInfo(this.btnDelete),
                new LinkPersistInfo(this.btnPrint),
                new LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(800, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 600);
            this.barDockControlBottom.Size = new Size(800, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 39);
            this.barDockControlLeft.Size = new Size(0, 561);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(800, 39);
            this.barDockControlRight.Size = new Size(0, 561);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsTransactionTypes;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 39);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.Size = new Size(800, 561);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.gvw });
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                this.colID,
                this.colTransactionTypeGroup,
                this.colTransactionTypeDescrip});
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
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Visible = true;
            this.colID.VisibleIndex = 0;
            this.colID.Width = 100;
            // 
            // colTransactionTypeGroup
            // 
            this.colTransactionTypeGroup.Caption = "TransactionTypeGroup";
            this.colTransactionTypeGroup.FieldName = "TransactionTypeGroup";
            this.colTransactionTypeGroup.Name = "colTransactionTypeGroup";
            this.colTransactionTypeGroup.Visible = true;
            this.colTransactionTypeGroup.VisibleIndex = 1;
            this.colTransactionTypeGroup.Width = 100;
            // 
            // colTransactionTypeDescrip
            // 
            this.colTransactionTypeDescrip.Caption = "TransactionTypeDescrip";
            this.colTransactionTypeDescrip.FieldName = "TransactionTypeDescrip";
            this.colTransactionTypeDescrip.Name = "colTransactionTypeDescrip";
            this.colTransactionTypeDescrip.Visible = true;
            this.colTransactionTypeDescrip.VisibleIndex = 2;
            this.colTransactionTypeDescrip.Width = 100;
            // 
            // BrowseTransactionTypes
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(800, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseTransactionTypes";
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "Browse TransactionTypes";
            this.Load += new EventHandler(this.BrowseTransactionTypes_Load);
            ((ISupportInitialize)(this.bsTransactionTypes)).EndInit();
            ((ISupportInitialize)(this.barManager)).EndInit();
            ((ISupportInitialize)(this.xdg)).EndInit();
            ((ISupportInitialize)(this.gvw)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
