/*
 * Shows projects in a read-only DevExpress grid and runs the toolbar around it. On load it fills
 * the saved-layout picker and selects the layout named DEFAULT, which restores the grid and window
 * geometry through barLayout_EditValueChanged. It then loads projects and lookup lists with
 * RefreshData, sets button visibility from permissions and adds row colouring rules. RefreshData
 * is the only method that reloads data; refresh, the open-only check box, delete and opening a
 * project all call it, and it replaces every binding source's list. Editing happens in separate
 * CRUDProject, CMS and BillingSS forms, which are shown non-modally.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using NorlaVio.BusinessEntities;
using DevExpress.Utils.Menu;
using DevExpress.XtraGrid;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    public partial class BrowseProjects : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// ID of the focused row taken by the delete handler; it is set only there.
        /// </summary>
        private int intID;
        /// <summary>
        /// Lists loaded by RefreshData and bound to the matching binding sources; the lookup lists
        /// turn the grid's ID columns into display text.
        /// </summary>
        List<Project> Projects;
        List<Customer> clients;
        List<Contact> contacts;
        List<Employee> employees;
        List<NorlaVio.BusinessEntities.ProjectStatus> statuses;
        List<ProjectType> projectTypes;
        /// <summary>
        /// Saved layouts for this form, reloaded after a successful save so the picker shows the
        /// new entry.
        /// </summary>
        List<Layout> layouts;
        /// <summary>
        /// Stays true until Load finishes, so check-box changes during start-up do not trigger an
        /// extra RefreshData.
        /// </summary>
        private bool isStartingUp = true;
        public BrowseProjects()
        {
            // Creates the controls and wires the handlers, including Load, so no data is read
            // until the form loads.
            InitializeComponent();
        }

        private void BrowseProjects_Load(object sender, EventArgs e)
        {
            //populate the layout lookup lists
            if (GlobalVars.gboolSaveLayouts)
            {
                // The preference picks between layouts saved for the current user only and every
                // layout saved for this form.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.SaveLayouts)) == true)//do user layouts
                {
                    // Layouts are keyed by the form name in upper case, so renaming the form hides
                    // layouts saved under the old name.
                    layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", this.Name.ToUpper(), LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                }
                else
                {
                    layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", this.Name.ToUpper());
                }
                bsLayouts.DataSource = layouts;
                barFilterMgr.DataSource = bsLayouts;

                // No break, so if several layouts are named DEFAULT the last one wins; the match
                // is trimmed but case-sensitive.
                foreach (Layout f in layouts)
                {
                    if (f.LayoutName.Trim() == "DEFAULT")
                    {
                        // Setting EditValue raises barLayout_EditValueChanged, which restores that
                        // layout before the data is loaded.
                        barLayout.EditValue = f.ID;
                    }
                }
            }
            RefreshData();
            // New and Delete are hidden whenever Authorise returns false for the notWatch and
            // notAdmin permissions respectively.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.notWatch) == false)
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;

            }
            else
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;

            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.notAdmin) == false)
            {
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
            else
            {
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            //apply colour formatting rules
            SetColours();
            // Cleared last, so from here on the open-only check box reloads data.
            isStartingUp = false;
        }
        #region " Methods"
        
        private void RefreshData()
        {
            // The check box starts checked in the designer, so the first load shows only projects
            // with TypeID below 300; for example, 299 is listed and 300 is not.
            if (Convert.ToBoolean(barViewOpenOnly.EditValue))
            {
                Projects = NorlaVio.BusinessLogicLayer.Projects.FindBy(ProjectFields.TypeID, "<", 300);
            }
            else
            {
                Projects = NorlaVio.BusinessLogicLayer.Projects.Find();
            }
            
            //populate the client lookup list
            clients = Customers.Find();
            //populate the Contacts dropdown
            contacts = Contacts.Find();
            //populate the employees dropdown
            employees = Employees.Find();
            //populate the projectstatus dropdown
            statuses = NorlaVio.BusinessLogicLayer.ProjectStatus.Find();
            //populate the project types dropdown
            projectTypes = ProjectTypes.Find();

            // Assigning new lists rebinds the grid and every lookup, so the display names follow
            // the latest data.
            bsProjects.DataSource = Projects;
            bsClients.DataSource = clients;
            bsContacts.DataSource = contacts;
            bsEmployees.DataSource = employees;
            bsProjectStatus.DataSource = statuses;
            bsTypes.DataSource = projectTypes;
        }

        /// <summary>
        /// Adds three expression-based appearance rules to the view; calling this more than once
        /// would add duplicates, so it runs only from Load.
        /// </summary>
        private void SetColours()
        {
            //over 85% project value already has been incurred.
            DevExpress.XtraGrid.StyleFormatCondition cond = new StyleFormatCondition();
            cond.Appearance.BackColor = Color.OrangeRed;
            cond.Appearance.ForeColor = Color.White;
            cond.Appearance.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            cond.Appearance.Options.UseBackColor = true;
            cond.Appearance.Options.UseFont = true;
            cond.Appearance.Options.UseForeColor = true;
            cond.Condition = FormatConditionEnum.Expression;
            // With POValue 1000, a row whose AllTotal reaches 850 or more matches this rule.
            cond.Expression = "[AllTotal] >= ([POValue] * .85)";
            gvw.FormatConditions.Add(cond);
            // > project value already incurred
            DevExpress.XtraGrid.StyleFormatCondition cond1 = new StyleFormatCondition();
            cond1.Appearance.BackColor = Color.Red;
            cond1.Appearance.ForeColor = Color.Yellow;
            cond1.Appearance.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            cond1.Appearance.Options.UseBackColor = true;
            cond1.Appearance.Options.UseForeColor = true;
            cond1.Condition = FormatConditionEnum.Expression;
            cond1.Expression = "[AllTotal] > [POValue]";
            gvw.FormatConditions.Add(cond1);

            //No P.O. Value Assigned
            DevExpress.XtraGrid.StyleFormatCondition cond2 = new StyleFormatCondition();
            cond2.Appearance.BackColor = System.Drawing.Color.LightPink;
            cond2.Appearance.ForeColor = Color.Black;
            cond2.Appearance.Options.UseBackColor = true;
            cond2.Appearance.Options.UseForeColor = true;
            cond2.Condition = FormatConditionEnum.Expression;
            // Rows with a purchase order value of exactly zero match; a null value is not equal to
            // zero.
            cond2.Expression = "[POValue] == 0";
            gvw.FormatConditions.Add(cond2);
        }
        #endregion
        #region " Toolbar Events"
        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDProject crud = new CRUDProject(0);
            crud.Show();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Two Yes/No prompts must both be answered Yes, and each defaults to No.
            if (XtraMessageBox.Show("Are you sure you want to delete this Project?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                if (XtraMessageBox.Show("This action will delete ALL references to Assets and People for this project. Are you sure you want to continue?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
                {
                    // With no focused row the cell value is null and Convert.ToInt32 returns 0.
                    intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                    //make sure no-o relationships exist in the attached tables
                    List<ProjectEmployee> projectEmployees = ProjectEmployees.FindBy(ProjectEmployeeFields.ProjectID, intID);
                    // Employee and equipment links are deleted before the project itself, one
                    // record at a time.
                    foreach (ProjectEmployee projectEmployee in projectEmployees)
                    {
                        ProjectEmployees.Delete(projectEmployee);
                    }
                    List<ProjectEquipment> projectEquipments = NorlaVio.BusinessLogicLayer.ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, intID);
                    foreach (ProjectEquipment projectEquipment in projectEquipments)
                    {
                        ProjectEquipments.Delete(projectEquipment);
                    }
                    Project cr = NorlaVio.BusinessLogicLayer.Projects.FindByID(intID);
                    // The audit entry is written only when the delete reports success, but the
                    // grid reloads either way.
                    if (NorlaVio.BusinessLogicLayer.Projects.Delete(cr))
                    {
                        Utils.UpdateAudit("DELETE Project: " + cr.Description, GlobalVars.gintUserID);
                    }
                    RefreshData();
                }
            }
        }
        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The print options are set on every click, just before the preview is built from the
            // grid through printableComponentLink.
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
            printableComponentLink.ShowPreview();
        }
        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Disposes the form's components before closing it.
            Dispose(true);
            this.Close();
        }
        #endregion

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            // Double-click and Enter both open the focused project.
            CrudProject(sender, e);
        }

        private void gvw_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == System.Windows.Forms.Keys.Return)
            {
                CrudProject(sender, e);
                // Marking the key handled stops the grid from also acting on Enter.
                e.Handled = true;
            }
        }

        private void CrudProject(object sender, EventArgs e)
        {
            //handle the doubleclick and return keydown
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                CRUDProject crud = new CRUDProject(id);
                // Show is non-modal, so RefreshData runs at once and does not wait for the editor
                // to close.
                crud.Show();
                crud.BringToFront();
                RefreshData();
            }
        }

        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            GetLayout(); 
        }

        private void GetLayout()
        {
            // A null EditValue converts to 0, and the layout is applied only if FindByID returns
            // one.
            int id = Convert.ToInt32(barLayout.EditValue);
            Layout l = Layouts.FindByID(id);
            if (l != null)
            {
                // The stored layout is turned into bytes with UTF-8, the encoding it was read with
                // when saved.
                byte[] byteArray = Encoding.UTF8.GetBytes(l.XMLFile);
                System.IO.MemoryStream stream = new System.IO.MemoryStream(byteArray);
                
                // FullLayout restores everything the view saved, including columns, sorting and
                // filters, and replaces the designer defaults.
                xdg.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                // The form size and position saved with the layout are applied after the grid
                // layout.
                this.Width = l.FormWidth;
                this.Height = l.FormHeight;
                this.Location = new Point(l.FormX, l.FormY);
            }
        }

        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Only the second button, the glyph button, saves; the combo button only opens the
            // list.
            if(e.Button.Kind == ButtonPredefines.Glyph)
            {
                // Whatever text is in the lookup editor becomes the name passed to SaveLayout.
                string syear = (sender as LookUpEdit).Text;
                if(FormUtils.SaveLayout(syear,xdg,this.Name, this.Width,this.Height,this.Location.X,this.Location.Y,true,true))
                {
                    // Reloads the list using the same per-user rule as Load.
                    if (Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.SaveLayouts)) == true)//do user layouts
                    {
                        layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", this.Name.ToUpper(), LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {
                        layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", this.Name.ToUpper());
                    }
                    bsLayouts.DataSource = layouts;
                }
            }
        }

        private void gvw_CustomFilterDialog(object sender, DevExpress.XtraGrid.Views.Grid.CustomFilterDialogEventArgs e)
        {
            // Runs each time the view asks for a custom filter dialog and keeps the newer dialog
            // style switched on.
            gvw.OptionsFilter.UseNewCustomFilterDialog = true;
        }

        private void chkViewOpenOnly_CheckedChanged(object sender, EventArgs e)
        {
            if (!isStartingUp)
            {
                RefreshData();
            }
        }

        private void btnGlobalCMS_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Both the GlobalCMS toolbar button and the Global CMS S/S menu item are wired to this
            // handler.
            CMS cms = new CMS(null);
            cms.Show();
        }

        private void btnBillingSS_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BillingSS billing = new BillingSS(null);
            billing.Show();

        }

        private void btnBillingRPT_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The preview dialog is modal, so the report is disposed only after the user closes
            // it; the designer sets this menu item to never show.
            using (DevExpress.XtraReports.UI.XtraReport report = new rptBillingXtab())
            {
                DevExpress.XtraReports.UI.XtraReportExtensions.ShowPreviewDialog(report);
            }
        }

        private void btnProjectsRegister_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            // The trading name and "Project Register" appear on two centred lines in a band 50
            // units high that spans the page width.
            string reportHeader = String.Format("{0}{1}Project Register", GlobalVars.gstrTradingAs, System.Environment.NewLine);
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(reportHeader, Color.Black, rec, DevExpress.XtraPrinting.BorderSide.None);
        }

        private void printableComponentLink_CreateMarginalFooterArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            // The leading newline pushes the footer text down to the second line of its 50-unit
            // band.
            string reportFooter = String.Format("{0}Printed by NorlaVio            www.softwarevendor.example", System.Environment.NewLine);
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(reportFooter, Color.Black, rec, DevExpress.XtraPrinting.BorderSide.None);
        }
    }
}
