/*
 * Lists return approvals in a read-only DevExpress grid, with toolbar buttons to refresh, add,
 * delete, print and close, and a double-click that opens a record for editing. RefreshData loads
 * the approvals together with stock items, serials, suppliers and supplier invoices from the
 * business layer and rebinds each BindingSource. Those extra lists let the lookup editors show
 * codes and names instead of raw IDs. Delete and double-click editing both finish by calling
 * RefreshData again. A delete that succeeds is written to the audit trail under the current user.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using Business = NorlaVio.BusinessLogicLayer;
using Convert = System.Convert;
using Control = System.Windows.Forms.Control;
using DialogResult = System.Windows.Forms.DialogResult;
using Form = System.Windows.Forms.Form;
using MessageBoxButtons = System.Windows.Forms.MessageBoxButtons;
using MessageBoxDefaultButton = System.Windows.Forms.MessageBoxDefaultButton;
using MessageBoxIcon = System.Windows.Forms.MessageBoxIcon;
using BindingSource = System.Windows.Forms.BindingSource;
using DockStyle = System.Windows.Forms.DockStyle;
using AutoScaleMode = System.Windows.Forms.AutoScaleMode;
using FormStartPosition = System.Windows.Forms.FormStartPosition;

namespace NorlaVio.UserInterface
{
    public class BrowseReturnApprovals : XtraForm
    {
        private int intID;
        public string layoutFile;
        /// <summary>
        /// Lists kept from the last RefreshData call. The BindingSources of the same name are
        /// pointed at these lists.
        /// </summary>
        private List<ReturnApproval> ReturnApprovals;
        private List<StockItem> stockItems;
        private List<StockSerial> serials;
        private List<Supplier> suppliers;
        private List<SupplierInvoice> invoices;

        private IContainer components;
        /// <summary>
        /// Feeds the grid rows. The designer gives it the ReturnApproval type so columns can bind
        /// before any data is loaded.
        /// </summary>
        private BindingSource bsReturnApprovals;
        private BindingSource bsLayouts;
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
        private GridControl xdg;
        private GridView gvw;
        private BarEditItem barLayout;
        private RepositoryItemLookUpEdit barFilterMgr;
        private GridColumn colID;
        private GridColumn colStockItemID;
        private GridColumn colSerialID;
        private GridColumn colRANum;
        private GridColumn colRADate;
        private GridColumn colSupplierID;
        private GridColumn colInvoiceID;
        private GridColumn colOutcome;
        private GridColumn colNotes;
        private GridColumn colComments;
        private RepositoryItemLookUpEdit lupStockItem;
        private BindingSource bsStockItems;
        private RepositoryItemLookUpEdit lupSerial;
        private BindingSource bsSerials;
        private RepositoryItemLookUpEdit lupSupplier;
        private BindingSource bsSuppliers;
        private RepositoryItemLookUpEdit lupInvoice;
        private BindingSource bsSupplierInvoices;


        public BrowseReturnApprovals()
        {
            InitializeComponent();
        }

        private void BrowseReturnApprovals_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        private void RefreshData()
        {
            // Every call reloads all five lists, not just the approvals, because the lookup
            // columns need current stock items, serials, suppliers and invoices to resolve the IDs
            // in each row.
            ReturnApprovals = Business.ReturnApprovals.Find();
            stockItems = StockItems.Find();
            serials = StockSerials.Find();
            suppliers = Business.Suppliers.Find();
            invoices = SupplierInvoices.Find();
            bsReturnApprovals.DataSource = ReturnApprovals;
            bsStockItems.DataSource = stockItems;
            bsSerials.DataSource = serials;
            bsSuppliers.DataSource = suppliers;
            bsSupplierInvoices.DataSource = invoices;
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // ID 0 is passed for a new record. The editor is shown modeless and the grid is not
            // reloaded here, so a newly added row appears only after Refresh.
            var edit = new CRUDReturnApproval(0);
            edit.Show();
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 makes No the default answer, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this ReturnApproval?", "Are you sure",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) ==
                DialogResult.Yes)
            {
                // Reads the FieldName "ID" from the focused row, which colID holds even though
                // that column is never made visible.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                ReturnApproval itemToDelete = Business.ReturnApprovals.FindByID(intID);
                if (Business.ReturnApprovals.Delete(itemToDelete))
                {
                    // Audited only when Delete returns true. The message uses RANum from the
                    // record fetched just above.
                    Utils.UpdateAudit("DELETE ReturnApproval: " + itemToDelete.RANum, GlobalVars.gintUserID);
                }
                // Reloads whether or not the delete succeeded, so the grid matches the stored data
                // either way.
                RefreshData();
            }
        }
                
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Options are set on each print, before the ribbon preview opens. AutoWidth false
            // keeps the grid's own column widths, and filter info, headers and footers are
            // included in the output.
            gvw.OptionsPrint.AllowCancelPrintExport = true;
            gvw.OptionsPrint.AutoResetPrintDocument = true;
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintDetails = true;
            gvw.OptionsPrint.PrintFilterInfo = true;
            gvw.OptionsPrint.PrintFooter = true;
            gvw.OptionsPrint.PrintGroupFooter = true;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.OptionsPrint.PrintHorzLines = true;
            gvw.OptionsPrint.ShowPrintExportProgress = true;
            gvw.OptionsPrint.UsePrintStyles = true;
            gvw.ShowRibbonPrintPreview();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Dispose(true);
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudReturnApproval(sender, e);
        }

        private void CrudReturnApproval(object sender, EventArgs e)
        {
            // The grid view raises DoubleClick with itself as the sender, so this check passes for
            // gvw.
            if (sender is BaseView)
            {
                // With no focused row the cell value is null, and Convert.ToInt32 turns that into
                // 0, the same ID that New passes.
                int ID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // Modal, so RefreshData below runs only after the editor closes. The using block
                // disposes the editor afterwards.
                using (var edit = new CRUDReturnApproval(ID))
                {
                    edit.ShowDialog();
                }
                RefreshData();
            }
        }

        protected override void Dispose(bool disposing)
        {
            // The container owns the BindingSources and the BarManager created with it, so
            // disposing it releases them.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The grid is set read-only. Each ID column uses a lookup edit whose ValueMember is ID and
        /// whose DisplayMember is StockCode, SerialNumber, SupplierName or InvoiceNum. RA Date has
        /// VisibleIndex 0, so it shows first. Comments and ID are added as columns but stay hidden.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            bsReturnApprovals = new BindingSource(components);
            bsLayouts = new BindingSource(components);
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
            xdg = new GridControl();
            gvw = new GridView();
            colStockItemID = new GridColumn();
            lupStockItem = new RepositoryItemLookUpEdit();
            bsStockItems = new BindingSource(components);
            colSerialID = new GridColumn();
            lupSerial = new RepositoryItemLookUpEdit();
            bsSerials = new BindingSource(components);
            colRANum = new GridColumn();
            colRADate = new GridColumn();
            colSupplierID = new GridColumn();
            lupSupplier = new RepositoryItemLookUpEdit();
            bsSuppliers = new BindingSource(components);
            colInvoiceID = new GridColumn();
            lupInvoice = new RepositoryItemLookUpEdit();
            bsSupplierInvoices = new BindingSource(components);
            colOutcome = new GridColumn();
            colNotes = new GridColumn();
            colComments = new GridColumn();
            colID = new GridColumn();
            ((ISupportInitialize)bsReturnApprovals).BeginInit();
            ((ISupportInitialize)bsLayouts).BeginInit();
            ((ISupportInitialize)barManager).BeginInit();
            ((ISupportInitialize)xdg).BeginInit();
            ((ISupportInitialize)gvw).BeginInit();
            ((ISupportInitialize)lupStockItem).BeginInit();
            ((ISupportInitialize)bsStockItems).BeginInit();
            ((ISupportInitialize)lupSerial).BeginInit();
            ((ISupportInitialize)bsSerials).BeginInit();
            ((ISupportInitialize)lupSupplier).BeginInit();
            ((ISupportInitialize)bsSuppliers).BeginInit();
            ((ISupportInitialize)lupInvoice).BeginInit();
            ((ISupportInitialize)bsSupplierInvoices).BeginInit();
            SuspendLayout();
            // 
            // bsReturnApprovals
            // 
            bsReturnApprovals.DataSource = typeof(ReturnApproval);
            // 
            // bsLayouts
            // 
            bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // barManager
            // 
            barManager.Bars.AddRange(new Bar[] { bar1 });
            barManager.DockControls.Add(barDockControlTop);
            barManager.DockControls.Add(barDockControlBottom);
            barManager.DockControls.Add(barDockControlLeft);
            barManager.DockControls.Add(barDockControlRight);
            barManager.Form = this;
            barManager.HideBarsWhenMerging = false;
            barManager.Items.AddRange(new BarItem[] { btnRefresh, btnNew, btnDelete, btnPrint, btnClose });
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
                new LinkPersistInfo(btnRefresh),
                new LinkPersistInfo(btnNew),
                new LinkPersistInfo(btnDelete),
                new LinkPersistInfo(btnPrint),
                new LinkPersistInfo(btnClose)
            });
            bar1.OptionsBar.UseWholeRow = true;
            bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            btnRefresh.Caption = "Refresh";
            btnRefresh.Glyph = Properties.Resources.Refresh;
            btnRefresh.Id = 0;
            btnRefresh.Name = "btnRefresh";
            btnRefresh.ItemClick += btnRefresh_ItemClick;
            // 
            // btnNew
            // 
            btnNew.Caption = "New";
            btnNew.Glyph = Properties.Resources.Add;
            btnNew.Id = 0;
            btnNew.Name = "btnNew";
            btnNew.ItemClick += btnAdd_ItemClick;
            // 
            // btnDelete
            // 
            btnDelete.Caption = "Delete";
            btnDelete.Glyph = Properties.Resources.Delete;
            btnDelete.Id = 0;
            btnDelete.Name = "btnDelete";
            btnDelete.ItemClick += btnDelete_ItemClick;
            // 
            // btnPrint
            // 
            btnPrint.Caption = "Print";
            btnPrint.Glyph = Properties.Resources.Print;
            btnPrint.Id = 0;
            btnPrint.Name = "btnPrint";
            btnPrint.ItemClick += btnPrint_ItemClick;
            // 
            // btnClose
            // 
            btnClose.Alignment = BarItemLinkAlignment.Right;
            btnClose.Caption = "Close";
            btnClose.Glyph = Properties.Resources.Exit;
            btnClose.Id = 0;
            btnClose.Name = "btnClose";
            btnClose.ItemClick += btnClose_ItemClick;
            // 
            // barDockControlTop
            // 
            barDockControlTop.CausesValidation = false;
            barDockControlTop.Dock = DockStyle.Top;
            barDockControlTop.Location = new Point(0, 0);
            barDockControlTop.Size = new Size(1019, 39);
            // 
            // barDockControlBottom
            // 
            barDockControlBottom.CausesValidation = false;
            barDockControlBottom.Dock = DockStyle.Bottom;
            barDockControlBottom.Location = new Point(0, 600);
            barDockControlBottom.Size = new Size(1019, 0);
            // 
            // barDockControlLeft
            // 
            barDockControlLeft.CausesValidation = false;
            barDockControlLeft.Dock = DockStyle.Left;
            barDockControlLeft.Location = new Point(0, 39);
            barDockControlLeft.Size = new Size(0, 561);
            // 
            // barDockControlRight
            // 
            barDockControlRight.CausesValidation = false;
            barDockControlRight.Dock = DockStyle.Right;
            barDockControlRight.Location = new Point(1019, 39);
            barDockControlRight.Size = new Size(0, 561);
            // 
            // xdg
            // 
            xdg.DataSource = bsReturnApprovals;
            xdg.Dock = DockStyle.Fill;
            xdg.Location = new Point(0, 39);
            xdg.MainView = gvw;
            xdg.MenuManager = barManager;
            xdg.Name = "xdg";
            xdg.RepositoryItems.AddRange(new RepositoryItem[] { lupStockItem, lupSerial, lupSupplier, lupInvoice });
            xdg.Size = new Size(1019, 561);
            xdg.TabIndex = 10;
            xdg.ViewCollection.AddRange(new BaseView[] { gvw });
            // 
            // gvw
            // 
            gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            gvw.ColumnPanelRowHeight = 35;
            gvw.Columns.AddRange(new GridColumn[]
            {
                colStockItemID, colSerialID, colRANum, colRADate, colSupplierID,
                colInvoiceID, colOutcome, colNotes, colComments, colID
            });
            gvw.FocusRectStyle = DrawFocusRectStyle.RowFocus;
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
            // colStockItemID
            // 
            colStockItemID.Caption = "Stock Item";
            colStockItemID.ColumnEdit = lupStockItem;
            colStockItemID.FieldName = "StockItemID";
            colStockItemID.Name = "colStockItemID";
            colStockItemID.Visible = true;
            colStockItemID.VisibleIndex = 1;
            colStockItemID.Width = 113;
            // 
            // lupStockItem
            // 
            lupStockItem.AutoHeight = false;
            lupStockItem.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            lupStockItem.DataSource = bsStockItems;
            lupStockItem.DisplayMember = "StockCode";
            lupStockItem.Name = "lupStockItem";
            lupStockItem.NullText = "";
            lupStockItem.ValueMember = "ID";
            // 
            // bsStockItems
            // 
            bsStockItems.DataSource = typeof(StockItem);
            // 
            // colSerialID
            // 
            colSerialID.Caption = "Serial";
            colSerialID.ColumnEdit = lupSerial;
            colSerialID.FieldName = "SerialID";
            colSerialID.Name = "colSerialID";
            colSerialID.Visible = true;
            colSerialID.VisibleIndex = 2;
            colSerialID.Width = 100;
            // 
            // lupSerial
            // 
            lupSerial.AutoHeight = false;
            lupSerial.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            lupSerial.DataSource = bsSerials;
            lupSerial.DisplayMember = "SerialNumber";
            lupSerial.Name = "lupSerial";
            lupSerial.NullText = "";
            lupSerial.ValueMember = "ID";
            // 
            // bsSerials
            // 
            bsSerials.DataSource = typeof(StockSerial);
            // 
            // colRANum
            // 
            colRANum.Caption = "RA #";
            colRANum.FieldName = "RANum";
            colRANum.Name = "colRANum";
            colRANum.Visible = true;
            colRANum.VisibleIndex = 3;
            colRANum.Width = 74;
            // 
            // colRADate
            // 
            colRADate.Caption = "RA Date";
            colRADate.FieldName = "RADate";
            colRADate.Name = "colRADate";
            colRADate.Visible = true;
            colRADate.VisibleIndex = 0;
            colRADate.Width = 74;
            // 
            // colSupplierID
            // 
            colSupplierID.Caption = "Supplier";
            colSupplierID.ColumnEdit = lupSupplier;
            colSupplierID.FieldName = "SupplierID";
            colSupplierID.Name = "colSupplierID";
            colSupplierID.Visible = true;
            colSupplierID.VisibleIndex = 4;
            colSupplierID.Width = 127;
            // 
            // lupSupplier
            // 
            lupSupplier.AutoHeight = false;
            lupSupplier.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            lupSupplier.DataSource = bsSuppliers;
            lupSupplier.DisplayMember = "SupplierName";
            lupSupplier.Name = "lupSupplier";
            lupSupplier.NullText = "";
            lupSupplier.ValueMember = "ID";
            // 
            // bsSuppliers
            // 
            bsSuppliers.DataSource = typeof(Supplier);
            // 
            // colInvoiceID
            // 
            colInvoiceID.Caption = "Invoice";
            colInvoiceID.ColumnEdit = lupInvoice;
            colInvoiceID.FieldName = "InvoiceID";
            colInvoiceID.Name = "colInvoiceID";
            colInvoiceID.Visible = true;
            colInvoiceID.VisibleIndex = 5;
            colInvoiceID.Width = 64;
            // 
            // lupInvoice
            // 
            lupInvoice.AutoHeight = false;
            lupInvoice.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            lupInvoice.DataSource = bsSupplierInvoices;
            lupInvoice.DisplayMember = "InvoiceNum";
            lupInvoice.Name = "lupInvoice";
            lupInvoice.NullText = "";
            lupInvoice.ValueMember = "ID";
            // 
            // bsSupplierInvoices
            // 
            bsSupplierInvoices.DataSource = typeof(SupplierInvoice);
            // 
            // colOutcome
            // 
            colOutcome.Caption = "Outcome";
            colOutcome.FieldName = "Outcome";
            colOutcome.Name = "colOutcome";
            colOutcome.Visible = true;
            colOutcome.VisibleIndex = 6;
            colOutcome.Width = 87;
            // 
            // colNotes
            // 
            colNotes.Caption = "Notes";
            colNotes.FieldName = "Notes";
            colNotes.Name = "colNotes";
            colNotes.Visible = true;
            colNotes.VisibleIndex = 7;
            colNotes.Width = 358;
            // 
            // colComments
            // 
            colComments.Caption = "Comments";
            colComments.FieldName = "Comments";
            colComments.Name = "colComments";
            colComments.Width = 100;
            // 
            // colID
            // 
            colID.FieldName = "ID";
            colID.Name = "colID";
            colID.Width = 100;
            // 
            // BrowseReturnApprovals
            // 
            AutoScaleDimensions = new SizeF(6F, 13F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1019, 600);
            Controls.Add(xdg);
            Controls.Add(barDockControlLeft);
            Controls.Add(barDockControlRight);
            Controls.Add(barDockControlBottom);
            Controls.Add(barDockControlTop);
            Name = "BrowseReturnApprovals";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Browse Return Approvals";
            Load += BrowseReturnApprovals_Load;
            ((ISupportInitialize)bsReturnApprovals).EndInit();
            ((ISupportInitialize)bsLayouts).EndInit();
            ((ISupportInitialize)barManager).EndInit();
            ((ISupportInitialize)xdg).EndInit();
            ((ISupportInitialize)gvw).EndInit();
            ((ISupportInitialize)lupStockItem).EndInit();
            ((ISupportInitialize)bsStockItems).EndInit();
            ((ISupportInitialize)lupSerial).EndInit();
            ((ISupportInitialize)bsSerials).EndInit();
            ((ISupportInitialize)lupSupplier).EndInit();
            ((ISupportInitialize)bsSuppliers).EndInit();
            ((ISupportInitialize)lupInvoice).EndInit();
            ((ISupportInitialize)bsSupplierInvoices).EndInit();
            ResumeLayout(false);
        }
    }
}
