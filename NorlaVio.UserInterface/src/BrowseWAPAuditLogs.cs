/*
 * Shows the WAP audit log entries in a read-only grid on a standalone XtraForm that has its own
 * Refresh, Print and Close toolbar. Load and Refresh both call RefreshData, which fetches every
 * entry through the business layer and rebinds the grid's binding source, replacing the old list.
 * Print sets the grid's print options and opens a ribbon print preview, and a row double-click is
 * passed on to CrudWAPAuditLog.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessEntities;
using WAP = NorlaVio.BusinessLogicLayer.WAPAuditLogs;

namespace NorlaVio.UserInterface
{
    public partial class BrowseWAPAuditLogs : XtraForm
    {
        #region Properties
        private int intID;
        private List<WAPAuditLog> WAPAuditLogs;

        #endregion

        #region Constructor
        public BrowseWAPAuditLogs()
        {
            InitializeComponent();
        }

        #endregion

        #region Browse Form events

        private void BrowseWAPAuditLogs_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        #endregion

        #region Methods


        private void RefreshData()
        {
            WAPAuditLogs = WAP.Find();

            bsWAPAuditLogs.DataSource = WAPAuditLogs;
            bsWAPAuditLogs.DataSource = WAPAuditLogs;
        }
        #endregion

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            //Evaluate printing option _______________________________________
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
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudWAPAuditLog(sender, e);
        }


        private void CrudWAPAuditLog(object sender, EventArgs e)
        {
        }
    }
}
