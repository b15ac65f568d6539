/*
 * Lists every audit log entry in a read-only grid, newest date first, and shows each entry's
 * employee id as that employee's AKA through a lookup. BaseForm drives the flow: Load calls its
 * LoadForm, and RefreshData is overridden here to fetch the logs and employees and bind them. Add,
 * double-click and Enter all lead to Crud, which opens the CRUDAuditLog dialog modally for one id.
 * The add button passes 0 as that id. Printing and the print-preview margins are handed to
 * BaseForm.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraPrinting;
using DevExpress.XtraEditors.Repository;

using NorlaVio.BusinessEntities;
using AL = NorlaVio.BusinessLogicLayer.AuditLogs;
using Emps = NorlaVio.BusinessLogicLayer.Employees;

namespace NorlaVio.UserInterface
{
    public partial class BrowseAuditLogs : BaseForm
    {
        /// <summary>
        /// Extra Person column, set only by SetLookups and null until that runs.
        /// </summary>
        private GridColumn colEmployee;
        /// <summary>
        /// Lists last fetched by RefreshData; each refresh replaces both and rebinds the grid and
        /// the Who lookup.
        /// </summary>
        private List<AuditLog> AuditLogs;
        private List<Employee> employees;
        private RepositoryItemLookUpEdit empsLUP = new RepositoryItemLookUpEdit();


        public BrowseAuditLogs()
        {
            InitializeComponent();
        }

        public BrowseAuditLogs(Constants.Permissions updatePermission, Constants.Permissions deletePermission)
        {
            InitializeComponent();
        }

        #region Browse Form events

        private void BrowseAuditLogs_Load(object sender, EventArgs e)
        {

            LoadForm();
            // Hidden after LoadForm runs, since the grid is read-only and rows are opened through
            // Crud instead.
            btnEdit.Visibility = BarItemVisibility.Never;
            btnSave.Visibility = BarItemVisibility.Never;

        }

        public override void RefreshData()
        {
            AuditLogs = AL.Find();
            employees = Emps.Find();

            // Employees are bound before the logs so the Who lookup, which maps EmpID to AKA
            // through bsEmployees, already has its list when the audit rows bind.
            bsEmployees.DataSource = employees;
            bsAuditLogs.DataSource = AuditLogs;
        }

        private void SetLookups()
        {
            // Employee lookup_________________________________________________
            colEmployee = new DevExpress.XtraGrid.Columns.GridColumn();
            // A new binding source owned by components replaces the bsEmployees field, so once
            // SetLookups has run, RefreshData fills this one.
            empsLUP = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            bsEmployees = new System.Windows.Forms.BindingSource(components);

            // Defining a new employee lookup in the xtra grid_______________________  
            colEmployee.Caption = "Person";
            colEmployee.ColumnEdit = empsLUP;
            gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { colEmployee });

            // Setup the data source for the joined lookup field_____________________
            empsLUP.AutoHeight = false;
            empsLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            empsLUP.DataSource = bsEmployees;
            empsLUP.DisplayMember = "AKA";
            empsLUP.Name = "empsLUP";
            empsLUP.NullText = "";
            empsLUP.ValueMember = "ID";
            xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { empsLUP });

            // orders by employee__________________
            gvw.SortInfo.AddRange(
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
			new DevExpress.XtraGrid.Columns.GridColumnSortInfo(colEmployee, DevExpress.Data.ColumnSortOrder.Ascending)});
        }


        #endregion

        #region Button/Link definitions

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // 0 is passed as the id for a new entry once BaseForm's AddRecord has run.
            Crud(0);
        }

        protected override void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            Print(xdg, gvw);
        }

        protected override void gvw_DoubleClick(object sender, EventArgs e)
        {
            // Acts only when the event comes from a grid view; Convert.ToInt32 turns a null ID
            // cell into 0, the same id the add button uses.
            if (sender is BaseView)
            {
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));

                Crud(id);
            }
        }

        protected override void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                
                Crud(id);
                // Marks Enter as handled so the grid does not also process the key after the
                // dialog closes.
                e.Handled = true;
            }
        }

        #endregion

        #region Crud

        // Disply the crud AuditLog Form
        protected void Crud(int nID)
        {
            using (CRUDAuditLog rec = new CRUDAuditLog(nID))
            {
                rec.ShowDialog();
            }
        }


        #endregion

        #region Print events

        // define marginal header on print-preview___________________________________________
        protected override void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            base.printableComponentLink_CreateMarginalHeaderArea(sender, e);
        }

        // define marginal footer on print-preview___________________________________________
        protected override void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            base.printableComponentLink_CreateMarginalFooterArea(sender, e);
        }

        #endregion


    }
}
