using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;

using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Base of the browse forms that share one toolbar (New, Edit, Save, Refresh, Print, Close) and
    /// one grid print link. Subclasses load their lists in RefreshData and open their editor from
    /// the grid handlers.
    /// </summary>
    public partial class BaseForm : DevExpress.XtraEditors.XtraForm
    {
        public BaseForm()
        {
            InitializeComponent();
        }

        #region Load and Refresh

        /// <summary>
        /// Loads the data, then binds it; subclasses call this from their Load handler.
        /// </summary>
        protected virtual void LoadForm()
        {
            this.RefreshData();
            this.BindDataToControls();
        }

        /// <summary>
        /// Subclasses override this to load their lists; the base does nothing.
        /// </summary>
        public virtual void RefreshData()
        {
        }

        /// <summary>
        /// Subclasses override this to push loaded data into their controls.
        /// </summary>
        protected virtual void BindDataToControls()
        {
        }

        /// <summary>
        /// Subclasses override this to prepare a new record; the base does nothing.
        /// </summary>
        protected virtual void AddRecord()
        {
        }

        #endregion

        #region Toolbar events

        protected virtual void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
        }

        protected virtual void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        protected virtual void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        protected virtual void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        protected virtual void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        protected virtual void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.Close();
        }

        protected virtual void gvw_DoubleClick(object sender, EventArgs e)
        {
        }

        protected virtual void gvw_KeyDown(object sender, KeyEventArgs e)
        {
        }

        #endregion

        #region Print

        /// <summary>
        /// Previews the grid through the print link, with the form's header and footer.
        /// </summary>
        protected virtual void Print(GridControl grid, GridView view)
        {
            view.OptionsPrint.AutoWidth = false;
            printableComponentLink.Component = grid;
            printableComponentLink.CreateDocument();
            printableComponentLink.ShowPreview();
        }

        // The header has two lines: the trading name, then the form's title.
        protected virtual void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            var pageHeader = string.Format("{0}{1}{2}", GlobalVars.gstrTradingAs, Environment.NewLine, this.Text);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            RectangleF r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(pageHeader, Color.Black, r, BorderSide.None);
        }

        protected virtual void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            var pageFooter = string.Format("{0}Printed by NorlaVio", Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            RectangleF r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(pageFooter, Color.Black, r, BorderSide.None);
        }

        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
