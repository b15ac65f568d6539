/*
 * A DevExpress form that lists every incident in a read-only grid and lets the user add, open,
 * delete and print incidents, and save or restore grid layouts. On load, when layout saving is on,
 * it fetches the layouts whose type is this form's upper-cased name, binds them to the toolbar
 * lookup and selects the one named DEFAULT. It then loads the incidents. Selecting a layout
 * restores grid settings from stored XML. The lookup's glyph button serialises the current grid
 * settings back to XML under the typed name.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.Utils;
using System.Collections.Generic;
using System.IO;



namespace NorlaVio.UserInterface
{

    public partial class BrowseIncidents : DevExpress.XtraEditors.XtraForm
    {
        private int intID;
        /// <summary>
        /// The list last fetched by RefreshData, which is also the grid's binding source data.
        /// </summary>
        private List<BusinessEntities.Incident> Incidents;
        public string layoutFile;

        public BrowseIncidents()
        {
            InitializeComponent();
        }

        private void BrowseIncidents_Load(object sender, EventArgs e)
        {
            if (GlobalVars.gboolSaveLayouts)
            {
                if (GlobalVars.gboolSaveLayouts == true)
                {
                    List<Layout> layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, Name.ToUpper());

                    bsLayouts.DataSource = layouts;
                    barFilterMgr.DataSource = bsLayouts;

                    // If several layouts are named DEFAULT, the loop leaves the last one selected.
                    foreach (Layout layout in layouts)
                    {
                        if (layout.LayoutName.Trim() == "DEFAULT")
                        {
                            barLayout.EditValue = layout.ID;
                        }
                    }
                }
            }
                // Runs whether or not layouts were loaded, so the grid is always filled on open.
                RefreshData();

        }

        /// <summary>
        /// Replaces the whole data source with a fresh query result, so any edits made elsewhere
        /// show only after this runs.
        /// </summary>
        private void RefreshData()
        {
            Incidents = NorlaVio.BusinessLogicLayer.Incidents.Find();
            bsIncidents.DataSource = Incidents;
        }

        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // ID 0 opens the editor for a new incident. It is shown modelessly and the grid is not
            // refreshed afterwards, so the new row appears only after Refresh.
            CRUDIncident frm = new CRUDIncident(0);
            frm.Show();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Button2 makes No the default, so pressing Enter does not delete.
            if (MessageBox.Show("Are you sure you want to delete this Incident?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The focused row's ID is read only after the user confirms. The entity is then
                // re-fetched by that ID before being passed to Delete.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                BusinessEntities.Incident item = NorlaVio.BusinessLogicLayer.Incidents.FindByID(intID);
                if (NorlaVio.BusinessLogicLayer.Incidents.Delete(item))
                {
                    // The audit entry is written only when Delete reports success, but the grid is
                    // refreshed either way.
                    Utils.UpdateAudit("DELETE Incident: " + item.IncidentTitle, GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Print options are set again before every preview, so any changes made through the
            // layout are overridden for printing.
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
            Dispose();
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudIncident(sender, e);
        }

        private void gvw_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                CrudIncident(sender, e);
                e.Handled = true;
            }
        }

        private void CrudIncident(object sender, EventArgs e)
        {
            // Only a grid view sender opens the editor, which the grid's DoubleClick supplies.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                using (CRUDIncident frm = new CRUDIncident(intID))
                {
                    frm.ShowDialog();
                }
                // The editor is modal, so this refresh runs after it closes and picks up saved
                // changes.
                RefreshData();
            }
        }

        private void barLayout_EditValueChanged(object sender, System.EventArgs e)
        {
            GetLayout();
        }

        private void GetLayout()
        {
            // A null EditValue converts to 0. The restore is skipped when no layout is found for
            // that ID.
            int intLayoutID = Convert.ToInt32(barLayout.EditValue);
            Layout layout = Layouts.FindByID(intLayoutID);
            if (layout != null)
            {
                    // The layout XML is stored as a string and turned back into bytes as UTF-8,
                    // matching the encoding used when the layout was read for saving.
                    byte[] bytes = System.Text.Encoding.UTF8.GetBytes(layout.XMLFile);
                    MemoryStream stream = new MemoryStream(bytes);
                    xdg.MainView.RestoreLayoutFromStream(stream, OptionsLayoutBase.FullLayout);
            }

        }

        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Only the glyph (save) button saves. The combo button just opens the list.
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                string strLayout = (sender as LookUpEdit).Text;
                MemoryStream stream = new MemoryStream();
                xdg.MainView.SaveLayoutToStream(stream, OptionsLayoutBase.FullLayout);
                stream.Position = 0;
                StreamReader reader = new StreamReader(stream);
                string xml = reader.ReadToEnd();

                Layout l = new Layout();
                l.EmpID = GlobalVars.gintUserID;
                l.FileName = string.Empty;
                l.LayoutName = strLayout;
                // Uses the same upper-cased form name that the load query filters on, so the saved
                // layout is listed the next time the form opens.
                l.LayoutType = Name.ToUpper();
                l.XMLFile = xml;

                Layouts.Save(ref l);
                Utils.UpdateAudit("Save Layout: " + l.LayoutName, GlobalVars.gintUserID);
            }
        }

    }


}
