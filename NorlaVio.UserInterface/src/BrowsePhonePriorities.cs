/*
 * Lists phone priorities in a read-only grid and opens the add, edit and delete actions for them.
 * RefreshData reloads the whole list from the business layer and rebinds it through bsPriorities.
 * It runs on load, on Refresh, after the add dialog closes and after a confirmed delete.
 * Double-click and Enter read the hidden ID of the focused row and open a modeless edit form, and
 * the list is not reloaded afterwards. Delete checks the permission, asks for confirmation,
 * fetches the entity by ID, deletes it and audits only on success.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Base;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Read-only grid of phone priorities. The form has no control box, so the toolbar Close button
    /// is the visible way to leave it.
    /// </summary>
    public class BrowsePhonePriorities : Form
    {
        public BrowsePhonePriorities()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Holds the most recently loaded list. Each refresh replaces it with a new list rather
        /// than updating it in place.
        /// </summary>
        private List<NorlaVio.BusinessEntities.PhonePriority> priorities;
        
        private void BrowsePhonePriorities_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        private void RefreshData()
        {
            // Assigning a new list to the binding source makes the grid redraw from the current
            // data, so edits made elsewhere appear here.
            priorities = NorlaVio.BusinessLogicLayer.PhonePriorities.Find();
            bsPriorities.DataSource = priorities;
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (CRUDPhonePriority aPhonePriority = new CRUDPhonePriority(0))   // 0 indicates add mode
            {
                // Modal, so this handler returns only after the dialog closes.
                aPhonePriority.ShowDialog();
            }            
            RefreshData();
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Ensure the person has permissions to perform the action
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, BusinessEntities.Constants.Permissions.DeletePhonePriority))
            {
                // Button2 makes No the default, so pressing Enter on the prompt does not delete.
                if (XtraMessageBox.Show("Are you sure you want to delete this Phone Priority?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // The ID column is never made visible, but it is still bound, so the value can
                    // be read by field name.
                    int ID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                    // The entity is looked up again by ID. The same object is passed to Delete and
                    // supplies the Description for the audit text.
                    NorlaVio.BusinessEntities.PhonePriority aPhonePriority = NorlaVio.BusinessLogicLayer.PhonePriorities.FindByID(ID);

                    // The audit entry is written only when the delete reports success. The list is
                    // reloaded either way.
                    if (NorlaVio.BusinessLogicLayer.PhonePriorities.Delete(aPhonePriority))
                        NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETED Phone Priority: " + aPhonePriority.Description);

                    RefreshData();
                }
            }
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Dispose(true);
            Close();
        }

        public void gvw_DoubleClick(object sender, EventArgs e)
        {
            // If the cell value is null, Convert.ToInt32 returns 0, which the edit form treats as
            // add mode.
            int intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
            CrudPriority(intID);
        }

        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                int intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                CrudPriority(intID);
                // Marks Enter as consumed so the grid does not act on it as well.
                e.Handled = true;

            }
        }

        /// <summary>
        /// Double-click and Enter both call this, so the two ways of opening a row cannot behave
        /// differently.
        /// </summary>
        private void CrudPriority(int intID)
        {
            // Opened modeless, so this list stays usable while the edit form is open.
            CRUDPhonePriority aCrudPhonePriority = new CRUDPhonePriority(intID);
            aCrudPhonePriority.Show();
        }

        private IContainer components;
        private BarManager barManager;
        private Bar bar1;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private BindingSource bsPriorities;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colStatusCode;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private BarButtonItem btnRefresh;
        private BarButtonItem btnAdd;
        private BarButtonItem btnDelete;
        private BarButtonItem btnClose;

        /// <summary>
        /// Disposing the container also disposes barManager and bsPriorities, because both were
        /// created with it.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The BeginInit and EndInit pairs let each component apply its settings together.
        /// MaxItemId 4 is one more than the highest button Id, which is 3. colID is left hidden but
        /// stays bound, so the handlers can read it.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.bsPriorities = new BindingSource(this.components);
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStatusCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.btnAdd = new BarButtonItem();
            this.btnDelete = new BarButtonItem();
            this.btnRefresh = new BarButtonItem();
            this.btnClose = new BarButtonItem();
            ((ISupportInitialize)(this.barManager)).BeginInit();
            ((ISupportInitialize)(this.xdg)).BeginInit();
            ((ISupportInitialize)(this.bsPriorities)).BeginInit();
            ((ISupportInitialize)(this.gvw)).BeginInit();
            this.SuspendLayout();
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new BarItem[] {
            this.btnAdd,
            this.btnDelete,
            this.btnRefresh,
            this.btnClose});
            this.barManager.MaxItemId = 4;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
            new LinkPersistInfo(this.btnRefresh),
            new LinkPersistInfo(this.btnAdd),
            new LinkPersistInfo(this.btnDelete),
            new LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(412, 40);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 275);
            this.barDockControlBottom.Size = new Size(412, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 40);
            this.barDockControlLeft.Size = new Size(0, 235);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(412, 40);
            this.barDockControlRight.Size = new Size(0, 235);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsPriorities;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.Size = new Size(412, 235);
            this.xdg.TabIndex = 4;
            this.xdg.ViewCollection.AddRange(new BaseView[] {
            this.gvw});
            // 
            // bsPriorities
            // 
            this.bsPriorities.DataSource = typeof(NorlaVio.BusinessEntities.PhonePriority);
            // 
            // gvw
            // 
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colStatusCode,
            this.colDescription});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.KeyDown += new KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colStatusCode
            // 
            this.colStatusCode.FieldName = "StatusCode";
            this.colStatusCode.Name = "colStatusCode";
            this.colStatusCode.Visible = true;
            this.colStatusCode.VisibleIndex = 0;
            this.colStatusCode.Width = 88;
            // 
            // colDescription
            // 
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 1;
            this.colDescription.Width = 304;
            // 
            // btnAdd
            // 
            this.btnAdd.Caption = "Add";
            this.btnAdd.Glyph = Properties.Resources.Add;
            this.btnAdd.Id = 0;
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = Properties.Resources.Delete;
            this.btnDelete.Id = 1;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = Properties.Resources.Refresh;
            this.btnRefresh.Id = 2;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = Properties.Resources.close_32x32;
            this.btnClose.Id = 3;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // BrowsePhonePriorities
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(412, 275);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowsePhonePriorities";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = " Browse Phone Call Priorities";
            this.Load += new EventHandler(this.BrowsePhonePriorities_Load);
            ((ISupportInitialize)(this.barManager)).EndInit();
            ((ISupportInitialize)(this.xdg)).EndInit();
            ((ISupportInitialize)(this.bsPriorities)).EndInit();
            ((ISupportInitialize)(this.gvw)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
