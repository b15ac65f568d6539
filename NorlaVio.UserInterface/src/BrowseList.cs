/*
 * The browse window is built in code. InitializeComponent creates the toolbar, grid and binding
 * source, the constructor adds one grid column per field, and the Load event calls RefreshData,
 * which binds whatever Find returns. Toolbar buttons and grid events call the three overridables,
 * Find, CreateEditor and DeleteRecord. Rows need an ID property, because opening and deleting read
 * the focused row's "ID" cell. BrowseLookup<T> fills in the overridables from business-layer
 * delegates and puts an ID column first.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;

using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Browse window shared by the list screens: a read-only grid over the records a subclass
    /// finds, with the usual toolbar (Refresh, New, Delete, Print, Close). A double-click or
    /// Enter on a row opens the record's editor; New opens it with ID 0.
    /// </summary>
    public class BrowseList : DevExpress.XtraEditors.XtraForm
    {
        // Member Variables
        protected int intID;
        /// <summary>
        /// Used in the delete prompt and the audit text, and in BrowseLookup as the editor's
        /// caption.
        /// </summary>
        protected readonly string recordName;

        protected IContainer components;
        protected BindingSource bs;
        protected BarManager barManager;
        protected Bar bar1;
        protected BarButtonItem btnRefresh;
        protected BarButtonItem btnNew;
        protected BarButtonItem btnDelete;
        protected BarButtonItem btnPrint;
        protected BarButtonItem btnClose;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        protected GridControl xdg;
        protected GridView gvw;
        /// <summary>
        /// Lets SetLookup find a column by its field name. A field not added as a column makes
        /// SetLookup throw, and a repeated field keeps only its last column here.
        /// </summary>
        private readonly System.Collections.Generic.Dictionary<string, GridColumn> columnsByField = new System.Collections.Generic.Dictionary<string, GridColumn>();

        public BrowseList() : this("Records", "Record")
        {
        }

        /// <summary>
        /// Columns are field names, optionally followed by "|Caption"; without a caption the field
        /// name is split at its capitals ("SupplierName" shows as "Supplier Name").
        /// </summary>
        protected BrowseList(string title, string recordName, params string[] columns)
        {
            this.recordName = recordName;
            // InitializeComponent must run before the loop below, because AddColumn uses the grid
            // view it creates.
            InitializeComponent();
            this.Text = "Browse " + title;
            ((ISupportInitialize)(this.gvw)).BeginInit();
            foreach (string column in columns)
            {
                string[] parts = column.Split('|');
                // A column "Phone|Tel" is headed "Tel". Without a bar, the regex inserts a space
                // where a lower-case letter meets a capital, so "EmpID" is headed "Emp ID" and
                // "ID" stays "ID".
                AddColumn(parts[0], parts.Length > 1 ? parts[1] : Regex.Replace(parts[0], "(?<=[a-z])(?=[A-Z])", " "));
            }
            ((ISupportInitialize)(this.gvw)).EndInit();
        }

        #region Overridables

        /// <summary>The records shown in the grid.</summary>
        protected virtual IList Find()
        {
            return new ArrayList();
        }

        /// <summary>The editor for one record; ID 0 opens it for a new record.</summary>
        protected virtual Form CreateEditor(int id)
        {
            // Returning null makes Crud open nothing and skip the reload.
            return null;
        }

        /// <summary>Deletes the record with this ID; true when the data layer reports success.</summary>
        protected virtual bool DeleteRecord(int id)
        {
            // Returning false skips the audit entry; the grid is still reloaded.
            return false;
        }

        #endregion

        protected GridColumn AddColumn(string fieldName, string caption)
        {
            GridColumn col = new GridColumn();
            col.FieldName = fieldName;
            col.Caption = caption;
            col.Name = "col" + fieldName;
            col.Visible = true;
            // The column count before adding becomes the position, so columns appear in the order
            // added. The width stays at 120 because ColumnAutoWidth is off.
            col.VisibleIndex = gvw.Columns.Count;
            col.Width = 120;
            gvw.Columns.Add(col);
            columnsByField[fieldName] = col;
            return col;
        }

        /// <summary>
        /// Shows a foreign-key column by the display member of the rows it points at.
        /// </summary>
        protected void SetLookup(string fieldName, object dataSource, string displayMember)
        {
            DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lup = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            lup.DataSource = dataSource;
            lup.DisplayMember = displayMember;
            // Cell values are matched against each data-source row's ID property, and null values
            // show as blank.
            lup.ValueMember = "ID";
            lup.NullText = "";
            xdg.RepositoryItems.Add(lup);
            columnsByField[fieldName].ColumnEdit = lup;
        }

        /// <summary>
        /// Adds a tick box to the toolbar; ticking it or clearing it reloads the grid.
        /// </summary>
        protected BarEditItem AddFilter(string caption, bool value)
        {
            DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chk = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            BarEditItem item = new BarEditItem();
            item.Caption = caption;
            item.Edit = chk;
            // The initial value is set before the handler below is attached, so it triggers no
            // reload.
            item.EditValue = value;
            item.Width = 20;
            barManager.RepositoryItems.Add(chk);
            barManager.Items.Add(item);
            bar1.LinksPersistInfo.Add(new LinkPersistInfo(item));
            item.EditValueChanged += delegate { RefreshData(); };
            return item;
        }

        public virtual void RefreshData()
        {
            // Rebinding replaces the grid contents with a fresh query each time.
            this.bs.DataSource = Find();
        }

        private void BrowseList_Load(object sender, EventArgs e)
        {
            // Load fires after every constructor has finished, so the subclass fields that Find
            // reads are already set.
            RefreshData();
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            Crud(0);
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // When nothing is focused, for example in an empty grid, Delete does nothing.
            if (gvw.GetFocusedRow() == null)
            {
                return;
            }

            // No is the default button, so pressing Enter on the prompt cancels.
            if (XtraMessageBox.Show("Are you sure you want to delete this " + recordName + "?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                if (DeleteRecord(intID))
                {
                    // The audit entry is written only when Delete reports success.
                    Utils.UpdateAudit("DELETE " + recordName + ": " + intID.ToString());
                }
                // The grid reloads after every confirmed delete, whether it succeeded or not.
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.ShowRibbonPrintPreview();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            if (gvw.GetFocusedRow() != null)
            {
                // Opens the focused row's record by its ID. A null ID cell converts to 0 and opens
                // a new record.
                Crud(Convert.ToInt32(gvw.GetFocusedRowCellValue("ID")));
            }
        }

        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return && gvw.GetFocusedRow() != null)
            {
                Crud(Convert.ToInt32(gvw.GetFocusedRowCellValue("ID")));
                // Marking the key handled stops the grid from also acting on Enter.
                e.Handled = true;
            }
        }

        protected void Crud(int id)
        {
            intID = id;
            // ShowDialog blocks until the editor closes, and the using block disposes the editor
            // afterwards.
            using (Form crud = CreateEditor(id))
            {
                if (crud == null)
                {
                    return;
                }
                crud.ShowDialog();
            }
            // The grid is reloaded whatever the editor did.
            RefreshData();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates the components in designer style. The grid is added to Controls before the dock
        /// controls because Windows Forms docks later-added controls first, which leaves the filled
        /// grid the space inside the toolbar. The form's Name is the runtime class name, so each
        /// subclass gets its own.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bs = new BindingSource(this.components);
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.btnRefresh = NewButton("Refresh", NorlaVio.UserInterface.Properties.Resources.Refresh, this.btnRefresh_ItemClick);
            this.btnNew = NewButton("New", NorlaVio.UserInterface.Properties.Resources.Add, this.btnAdd_ItemClick);
            this.btnDelete = NewButton("Delete", NorlaVio.UserInterface.Properties.Resources.Delete, this.btnDelete_ItemClick);
            this.btnPrint = NewButton("Print", NorlaVio.UserInterface.Properties.Resources.Print, this.btnPrint_ItemClick);
            this.btnClose = NewButton("Close", NorlaVio.UserInterface.Properties.Resources.Exit, this.btnClose_ItemClick);
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new GridControl();
            this.gvw = new GridView();
            ((ISupportInitialize)(this.bs)).BeginInit();
            ((ISupportInitialize)(this.barManager)).BeginInit();
            ((ISupportInitialize)(this.xdg)).BeginInit();
            ((ISupportInitialize)(this.gvw)).BeginInit();
            this.SuspendLayout();
            // barManager
            this.barManager.Bars.AddRange(new Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnPrint, this.btnClose });
            // bar1
            this.bar1.BarName = "Tools";
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
                new LinkPersistInfo(this.btnRefresh),
                new LinkPersistInfo(this.btnNew),
                new LinkPersistInfo(this.btnDelete),
                new LinkPersistInfo(this.btnPrint),
                new LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // dock controls
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlRight.Dock = DockStyle.Right;
            // xdg
            this.xdg.DataSource = this.bs;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.gvw });
            // gvw
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.ShowAutoFilterRow = true;
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            this.gvw.KeyDown += new KeyEventHandler(this.gvw_KeyDown);
            // BrowseList
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(800, 600);
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = GetType().Name;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Load += new EventHandler(this.BrowseList_Load);
            ((ISupportInitialize)(this.bs)).EndInit();
            ((ISupportInitialize)(this.barManager)).EndInit();
            ((ISupportInitialize)(this.xdg)).EndInit();
            ((ISupportInitialize)(this.gvw)).EndInit();
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Names each button "btn" plus its caption, for example "btnRefresh", and attaches its
        /// click handler.
        /// </summary>
        private static BarButtonItem NewButton(string caption, Image glyph, ItemClickEventHandler handler)
        {
            BarButtonItem btn = new BarButtonItem();
            btn.Caption = caption;
            btn.Glyph = glyph;
            btn.Name = "btn" + caption;
            btn.ItemClick += handler;
            return btn;
        }
    }

    /// <summary>
    /// Browse list over one entity's business-layer methods. Unless a subclass names the
    /// entity's own editor, records open in a CRUDLookup over the same fields.
    /// </summary>
    public class BrowseLookup<T> : BrowseList where T : class, new()
    {
        private readonly Func<System.Collections.Generic.List<T>> find;
        private readonly Func<int, T> findByID;
        private readonly SaveHandler<T> save;
        private readonly Func<T, bool> delete;
        private readonly string[] fields;

        /// <summary>
        /// Leaves every delegate null and adds no columns, while Find, DeleteRecord and
        /// CreateEditor all call those delegates.
        /// </summary>
        public BrowseLookup()
        {
        }

        /// <summary>
        /// The grid gets ID as its first column, but the editor gets only the given fields.
        /// Allowances passes {"Description"}, so the grid shows ID and Description while the editor
        /// shows Description.
        /// </summary>
        protected BrowseLookup(string title, string recordName, Func<System.Collections.Generic.List<T>> find, Func<int, T> findByID, SaveHandler<T> save, Func<T, bool> delete, params string[] fields)
            : base(title, recordName, Prepend("ID", fields))
        {
            this.find = find;
            this.findByID = findByID;
            this.save = save;
            this.delete = delete;
            this.fields = fields;
        }

        private static string[] Prepend(string first, string[] rest)
        {
            // A new array one longer than rest, with first at index 0 and rest copied from index
            // 1.
            string[] all = new string[rest.Length + 1];
            all[0] = first;
            rest.CopyTo(all, 1);
            return all;
        }

        protected override IList Find()
        {
            return find();
        }

        protected override bool DeleteRecord(int id)
        {
            // The delete delegate takes an entity, so the record is read first. An ID with no
            // record returns false without calling delete.
            T rec = findByID(id);
            return rec != null && delete(rec);
        }

        protected override Form CreateEditor(int id)
        {
            // The editor's caption is the record name. It gets the same findByID, save and delete
            // delegates, and the fields without ID.
            return new CRUDLookup<T>(recordName, id, findByID, save, delete, fields);
        }
    }
}
