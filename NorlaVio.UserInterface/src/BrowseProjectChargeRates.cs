/*
 * Browse form that lists every project charge rate in a read-only grid, with toolbar actions to
 * refresh, add, edit by double-click, delete, print, and copy one project's rates to another.
 * RefreshData reloads the rates together with the project, customer and charge group lists that
 * the grid's lookup columns use to show names instead of IDs, and delete, edit and copy call it
 * after changing data. Saved grid layouts are kept per form under the upper-cased form name:
 * picking one in the Filter Manager box restores it, and the Glyph button stores the current one.
 * Copying reads the public ProjectID and ParentProjectID fields after the project popup, which is
 * given this form, closes.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using System.IO;
using System.Text;
using DevExpress.XtraBars;


namespace NorlaVio.UserInterface
{
    public partial class BrowseProjectChargeRates : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Holds the ID of the row last chosen for deletion; only btnDelete_ItemClick sets and
        /// reads it.
        /// </summary>
        private int intID = 0;
        public string layoutFile = "";
        /// <summary>
        /// Read by btnCopy_ItemClick as the target of a copy once ProjectsPopup closes; 0 is
        /// treated as no project chosen.
        /// </summary>
        public int ProjectID = 0;
        /// <summary>
        /// Passed first, as the source project, to CopyChargeRates and CopyFormulae.
        /// </summary>
        public int ParentProjectID = 0;
        /// <summary>
        /// Latest lists fetched by RefreshData, used as the binding sources' data.
        /// </summary>
        List<NorlaVio.BusinessEntities.ProjectChargeRate> ProjectChargeRates = null;
        List<NorlaVio.BusinessEntities.Project> projects = null;
        List<NorlaVio.BusinessEntities.Customer> clients = null;
        List<NorlaVio.BusinessEntities.ChargeGroup> chargeGroups = null;

        public BrowseProjectChargeRates()
        {
            InitializeComponent();
        }

        private void BrowseProjectChargeRates_Load(object sender, EventArgs e)
        {
            if (GlobalVars.gboolSaveLayouts)
            {
                if (GlobalVars.gboolSaveLayouts)
                {
                    // Only layouts whose type equals the upper-cased form name are offered, the
                    // same key barFilterMgr_ButtonClick saves under.
                    List<Layout> layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, this.Name.ToUpper());
                    this.bsLayouts.DataSource = layouts;
                    this.barFilterMgr.DataSource = this.bsLayouts;

                    foreach (Layout lay in layouts)
                    {
                        // Setting EditValue raises barLayout_EditValueChanged, so the DEFAULT
                        // layout is applied at once; if several are named DEFAULT, the last one in
                        // the list wins.
                        if (lay.LayoutName.Trim() == "DEFAULT")
                        {
                            this.barLayout.EditValue = lay.ID;
                        }
                    }
                }

            }

            // Runs whether or not layout saving is enabled.
            RefreshData();
        }

        /// <summary>
        /// Fetches all four lists fresh and rebinds them together, because the Client, Project and
        /// Charge Group columns translate IDs through these sources, and Linked Charge looks its ID
        /// up among the rates themselves to show a RateName.
        /// </summary>
        private void RefreshData()
        {
            ProjectChargeRates = NorlaVio.BusinessLogicLayer.ProjectChargeRates.Find();
            projects = NorlaVio.BusinessLogicLayer.Projects.Find();
            clients = NorlaVio.BusinessLogicLayer.Customers.Find();
            chargeGroups = NorlaVio.BusinessLogicLayer.ChargeGroups.Find();

            this.bsProjectChargeRates.DataSource = ProjectChargeRates;
            this.bsProjects.DataSource = projects;
            this.bsClients.DataSource = clients;
            this.bsChargeGroups.DataSource = chargeGroups;
        }

        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // ID 0 opens the editor for a new rate; it is shown modelessly, so this method returns
            // at once and the grid shows the new rate only after a later refresh.
            CRUDProjectChargeRate screen = new CRUDProjectChargeRate(0);
            screen.Show();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Button2 makes No the default answer.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this ProjectChargeRate?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The focused row's ID is read only after confirmation; Convert.ToInt32 turns a
                // null cell value into 0.
                this.intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                NorlaVio.BusinessEntities.ProjectChargeRate obj = NorlaVio.BusinessLogicLayer.ProjectChargeRates.FindByID(this.intID);
                
                // The audit entry, carrying the rate name, is written only when Delete reports
                // success, but the grid is reloaded either way.
                if (NorlaVio.BusinessLogicLayer.ProjectChargeRates.Delete(obj))
                {
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE ProjectChargeRate: " + obj.RateName, GlobalVars.gintUserID);
                }

                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Print options are set on each click, then a ribbon preview of the grid view opens
            // with header, footers, group footers and the active filter text.
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;
            this.gvw.ShowRibbonPrintPreview();
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.Dispose(true);
            this.Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudProjectChargeRate(sender, e);
        }

        private void CrudProjectChargeRate(object sender, EventArgs e)
        {
            // The grid view raises DoubleClick with itself as sender, so other senders do nothing.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int iD = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // Modal dialog for the focused row's rate; the reload after it closes picks up any
                // edit made there.
                using (CRUDProjectChargeRate screen = new CRUDProjectChargeRate(iD))
                {
                    screen.ShowDialog();
                }

                RefreshData();
            }
        }

        private void btnCopy_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Without a focused row there is no project to copy from.
            if (this.gvw.GetFocusedRow() == null)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("Please select a row to copy from.", "Selection please", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                return;
            }

            // The focused row's project is handed to the popup together with this form.
            int projectID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ProjectID"));

            using (ProjectsPopup screen = new ProjectsPopup(this, projectID))
            {
                screen.ShowDialog();
            }

            if (ProjectID != 0)
            {
                // Source first, target second; a false result is reported as the source having no
                // charge rates.
                Boolean result = NorlaVio.BusinessLogicLayer.ProjectChargeRates.CopyChargeRates(this.ParentProjectID, this.ProjectID);

                if (result == true)
                {
                    // Copying formulae is offered only after the rates copy succeeded, and the
                    // grid is reloaded after that success whatever the answer.
                    if (DevExpress.XtraEditors.XtraMessageBox.Show("All charge rates copied. Would you like to duplicate the corresponding project formulae to this project as well?", "Complete", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) == DialogResult.Yes)
                    {
                        // Now - Copy the project formulaes.
                        result = NorlaVio.BusinessLogicLayer.ProjectFormulaes.CopyFormulae(this.ParentProjectID,this.ProjectID);

                        if (result == true)
                        {
                            DevExpress.XtraEditors.XtraMessageBox.Show("All project formulae duplicated.", "Formulae saved.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        }
                        else
                        {
                            DevExpress.XtraEditors.XtraMessageBox.Show("Selected project to copy from did not have any formulae. Please go to the Project Formulae Browse screen and duplicate formulae from there.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                        }
                    }

                    RefreshData();
                }
                else
                {
                    DevExpress.XtraEditors.XtraMessageBox.Show("Selected project to copy from did not have any charge rates. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                }
            }
            else
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("No project selected.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
                  
        }

        private void barLayout_EditValueChanged(object sender, System.EventArgs e)
        {
            this.GetLayout();
        }

        private void GetLayout()
        {
            // A null EditValue converts to 0; an ID with no stored layout leaves the grid
            // unchanged.
            int lintLayoutID = System.Convert.ToInt32(this.barLayout.EditValue);
            Layout lobj = Layouts.FindByID(lintLayoutID);

            if (lobj != null)
            {
                // The stored XML string is turned back into a UTF-8 byte stream and applied as the
                // full layout.
                byte[] barr = Encoding.UTF8.GetBytes(lobj.XMLFile);
                MemoryStream stream = new MemoryStream(barr);
                this.xdg.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
            }
        }

        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Only the Glyph button, the one given the Save image, stores a layout; the Combo
            // button keeps its normal drop-down behaviour.
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                // The lookup's displayed text becomes the layout name, so saving while an existing
                // layout is shown reuses that name.
                string fileName = (sender as DevExpress.XtraEditors.LookUpEdit).Text;
                MemoryStream stm = new MemoryStream();
                this.xdg.MainView.SaveLayoutToStream(stm, DevExpress.Utils.OptionsLayoutBase.FullLayout);

                // Rewinding is needed because SaveLayoutToStream leaves the position at the end,
                // where ReadToEnd would return an empty string.
                stm.Position = 0;
                StreamReader reader = new StreamReader(stm);
                string lstrXML = reader.ReadToEnd();
                Layout objLayout = new Layout();
                objLayout.EmpID = GlobalVars.gintUserID;
                objLayout.FileName = "";
                objLayout.LayoutName = fileName;
                // The upper-cased form name is the key the Load handler filters on, so the saved
                // layout is offered there next time.
                objLayout.LayoutType = this.Name.ToUpper();
                objLayout.XMLFile = lstrXML;

                NorlaVio.BusinessLogicLayer.Layouts.Save(ref objLayout);

                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Layout: " + objLayout.LayoutName, GlobalVars.gintUserID);
            }
        }

    }
}
