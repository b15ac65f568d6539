/*
 * Lists job categories in a grid and lets the user add, open, delete and print them. RefreshData
 * loads both the categories and the job types from the business layer and rebinds both binding
 * sources; the job types feed the lookup column, which shows a category's JobType by its
 * Description. Opening the focused row passes its ID to a modal CRUDJobCategory and reloads once
 * it closes, while New opens that form non-modally with ID 0. Delete asks for confirmation,
 * re-fetches the focused record by ID, deletes it, logs an audit entry on success and reloads.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraRichEdit;

namespace NorlaVio.UserInterface
{
    public partial class BrowseJobCategorys : DevExpress.XtraEditors.XtraForm
    {

        #region Private Data Members

        /// <summary>
        /// ID of the row chosen for deletion; it is set only in the Delete handler, just before the
        /// record is fetched.
        /// </summary>
        private int intID = 0;

        public string layoutFile;
        /// <summary>
        /// Both lists are replaced wholesale on every RefreshData and are the data sources of
        /// bsJobCategorys and bsJobTypes.
        /// </summary>
        private List<JobCategory> JobCategorys;
        private List<JobType> jobTypes;

        #endregion

        #region Constructor
        public BrowseJobCategorys()
        {
            InitializeComponent();
        }

        #endregion

        #region Form Events

        private void BrowseJobCategorys_Load(object sender, EventArgs e)
        {
            RefreshData();
        }




        #endregion

        #region Methods

        /// <summary>
        /// Both lists are reloaded together so the JobType lookup can turn every category's job
        /// type ID into a description; assigning DataSource replaces the rows the grid shows.
        /// </summary>
        private void RefreshData()
        {
            JobCategorys = BusinessLogicLayer.JobCategorys.Find();
            jobTypes = JobTypes.Find();

            bsJobCategorys.DataSource = JobCategorys;
            bsJobTypes.DataSource = jobTypes;
        }

        #region Menu Events
        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }


        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Shown non-modally, so this grid does not reload when that form closes; the Refresh
            // button does that.
            var frmActive = new CRUDJobCategory(0);
            frmActive.Show();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("Are you sure you want to delete this JobCategory?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The ID is read from the focused row, and the record is re-fetched so that Delete
                // and the audit text use the business layer's copy rather than the grid row.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                JobCategory unit = BusinessLogicLayer.JobCategorys.FindByID(intID);

                if (BusinessLogicLayer.JobCategorys.Delete(unit))
                {
                    // The audit entry is written only when Delete reports success, but the grid
                    // reloads after any confirmed attempt.
                    Utils.UpdateAudit("DELETE JobCategory: " + unit.Description, GlobalVars.gintUserID);
                }


                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // AutoWidth false keeps the on-screen column widths instead of stretching the columns
            // to the page width.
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

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Dispose(true);
            Close();
        }

        #endregion

        #region Events

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudJobCategory(sender, e);
        }

        private void gvw_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Return opens the focused record like a double click, and Handled stops the grid from
            // processing the key further.
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
            {
                CrudJobCategory(sender, e);
                e.Handled = true;

            }
        }

        #endregion

        #region private Methods
        private void CrudJobCategory(object sender, EventArgs e)
        {
            // Only calls raised by a grid view open the editor.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intIDx = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));

                // The dialog is modal, so RefreshData runs only after it closes and picks up any
                // change; using disposes the form.
                using (CRUDJobCategory frm = new CRUDJobCategory(intIDx))
                {
                    frm.ShowDialog();
                }
                RefreshData();
            }
        }

        #endregion

        #endregion


    }
}
