/*
 * Part of the project editing form: handlers for the report, charging and JalnoLor menu items,
 * plus helpers that load each tab's data once, recalculate totals and dispose resources. Each tab
 * loader fetches rows for the current project, binds them to its binding source and sets a flag so
 * later calls do nothing. The people and equipment loaders also fill the Employees and Equipment
 * fields and re-check the JalnoLor conditions. The JalnoLor handler reads those fields, so tech
 * and equipment values reach the field form only if those tabs were loaded first. CalcTotals
 * refreshes the accrual labels and saves the project when mandatory fields pass.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraMap;

using System.IO;
using System.Data.SqlClient;
using DevExpress.XtraPrinting;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class CRUDProject : DevExpress.XtraEditors.XtraForm
    {
        #region "Invokes"
        
        /// <summary>
        /// Builds the project hours report for the current project ID and previews it only when the
        /// report's boolPrint flag is set.
        /// </summary>
        private void mnuProjectHours_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The using block disposes the report once the preview dialog has closed, or at once
            // when nothing is shown.
            using (rptProjectTimes report = new rptProjectTimes(Project.ID))
            {
                // When boolPrint is false the click has no visible effect and no message is shown.
                if (report.boolPrint)
                {
                    DevExpress.XtraReports.UI.XtraReportExtensions.ShowPreviewDialog(report);
                }
            }
        }

        /// <summary>
        /// Same pattern as the hours report, using the materials report for the same project ID.
        /// </summary>
        private void mnuProjectMaterials_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (rptProjectMaterials report = new rptProjectMaterials(Project.ID))
            {
                if (report.boolPrint)
                {
                    DevExpress.XtraReports.UI.XtraReportExtensions.ShowPreviewDialog(report);
                }
            }
        }

        /// <summary>
        /// Opens the charging dialog modally, keyed by intID rather than by Project.ID as the
        /// reports are.
        /// </summary>
        private void mnuProjectCharges_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            ProjectCharging p = new ProjectCharging(intID);
            p.ShowDialog();
        }

        /// <summary>
        /// Fills a JalnoLor client form from the project and opens it. The checks run in a fixed
        /// order and stop at the first failure, putting focus on the control that needs attention.
        /// Project data is then transferred to the SDF store, the main template and any add-on
        /// pages are loaded, named elements are set, and one pre-start page is added for each piece
        /// of project equipment.
        /// </summary>
        private void btnJalnoLor_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Without the JalnoLor permission, clicking does nothing and shows no message.
            if (BusinessLogicLayer.Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.JalnoLorMobile))
            {
                // A project type of zero or less, including an empty selection converted to 0,
                // counts as not allocated.
                if (Convert.ToInt32(xcbProjectTypes.EditValue) <= 0)
                {
                    DevExpress.XtraEditors.XtraMessageBox.Show("This form cannot be emailed to the field until a Project Type is allocated", "Small problem");
                    xcbProjectTypes.Focus();
                    return;
                }
                if (string.IsNullOrWhiteSpace(txtInkFieldEmail.Text))
                {
                    DevExpress.XtraEditors.XtraMessageBox.Show("This form cannot be emailed to the field until the Ink Field Email is supplied", "Small problem");
                    // The email box sits on the Notes tab, so that tab is selected before the box
                    // takes focus.
                    xtabProjects.SelectedTabPage = UIUtils.GetTabPageByName(xtabProjects, "Notes");
                    txtInkFieldEmail.Focus();
                    return;
                }
                if (Convert.ToInt32(xcbSupervisor.EditValue) <= 0)
                {
                    DevExpress.XtraEditors.XtraMessageBox.Show("This form cannot be emailed to the field until a Supervisor is allocated", "Small problem");
                    xcbSupervisor.Focus();
                    return;
                }
                // This check uses projEmployees, the link rows, while the Tech fields further down
                // are filled from Employees, the resolved employee list.
                if (!string.IsNullOrWhiteSpace(txtDescription.Text) && !string.IsNullOrWhiteSpace(xcbClient.Text) && projEmployees.Count >= 1)
                {
                    JalnoLor.ClientAssembly client = new JalnoLor.ClientAssembly();
                    if (client == null)
                    {
                        DevExpress.XtraEditors.XtraMessageBox.Show("JalnoLor does not appear to be installed on this computer", "Small problem");
                        return;
                    }

                    //UPDATE THE DATA
                    UpdateTablets.Program aiMobile = new UpdateTablets.Program();
                    // The transfer runs before any form is loaded, so it still happens when the
                    // template file turns out to be missing below.
                    aiMobile.TransferNorlaVioDataToSDF(projectID); 
                    //CALL UP THE REQUIRED FORMS & SUPPORTING MATERIALS
                    if (!File.Exists(Convert.ToString(JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath)) + JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormName)))
                    {
                        DevExpress.XtraEditors.XtraMessageBox.Show("The JalnoLor form " + JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath) + JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormName) + " could not be found,", "Small problem");
                        return;
                    }
                    // The second argument to LoadForm is an empty string.
                    client.LoadForm(Convert.ToString(JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath)) + JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormName), "");
                    ProjectType pt = ProjectTypes.FindByID(Project.TypeID);

                    string AddOnForm;
                    // addOnPages counts only the add-on pages actually added; it later sets the
                    // first pre-start page number.
                    short addOnPages = 0;
                    // A missing add-on file shows a message but does not stop the send, unlike a
                    // missing main template.
                    if (!string.IsNullOrEmpty(pt.AIForm1))
                    {
                        AddOnForm = JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath) + pt.AIForm1;
                        if (!File.Exists(AddOnForm))
                        {
                            DevExpress.XtraEditors.XtraMessageBox.Show("The second JalnoLor form linked to this project type could not be found." + Environment.NewLine + "Please check the JalnoLor configuration.", "Small problem");
                        }
                        else
                        {
                            client.AddPageToForm(AddOnForm, -1);
                            addOnPages++;
                        }
                    }
                    // Same handling as the first add-on, using AIForm2.
                    if (!string.IsNullOrEmpty(pt.AIForm2))
                    {
                        AddOnForm = JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath) + pt.AIForm2;
                        if (!File.Exists(AddOnForm))
                        {
                            DevExpress.XtraEditors.XtraMessageBox.Show("The third JalnoLor form linked to this project type could not be found." + Environment.NewLine + "Please check the JalnoLor configuration.", "Small problem");
                        }
                        else
                        {
                            client.AddPageToForm(AddOnForm, -1);
                            addOnPages++;
                        }
                    }
                    // ReportType and FormType both take the project type code.
                    client.SetElementValue("ReportType", pt.TypeCode);
                    if (!string.IsNullOrWhiteSpace(xcbClient.Text)) client.SetElementValue("Client", xcbClient.Text);
                    client.SetElementValue("FormDate", DateTime.Today.ToShortDateString());
                    // The contact's surname is read from the lookup's Surname column and appended
                    // to the displayed name.
                    if (!string.IsNullOrWhiteSpace(xcbContactName.Text)) client.SetElementValue("SiteContactName", xcbContactName.Text + " " + xcbContactName.GetColumnValue("Surname"));
                    if (!string.IsNullOrWhiteSpace(xcbSites.Text))
                    {
                        client.SetElementValue("Site", xcbSites.Text);
                        client.SetElementValue("SiteNum", xcbSites.GetColumnValue("SiteNum").ToString());
                    }
                    client.SetElementValue("projectID", Project.ID.ToString());
                    client.SetElementValue("HQEmail", GlobalVars.aiHQEmail);
                    client.SetElementValue("FormType", pt.TypeCode);
                    client.SetElementValue("FormFolder", Convert.ToString(JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath)));
                    client.SetElementValue("DataFolder", Convert.ToString(JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIDataPath)));
                    // The destination folder is a fixed local path, while the form and data
                    // folders come from the JalnoLor settings.
                    client.SetElementValue("DestinationFolder", @"C:\JalnoLor\Data\Forms\");
                    client.SetElementValue("TechEmail", Project.InkFieldEmail);
                    client.SetElementValue("siteID", Project.SiteID.ToString());
                    client.SetElementValue("clientID", Project.ClientID.ToString());
                    client.SetElementValue("ProjectNum", Project.ProjectNum);
                    // The Supervisor field is reassigned here and reused for every pre-start page
                    // in the loop below.
                    Supervisor = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
                    client.SetElementValue("employeeID", Supervisor.ID.ToString());
                    client.SetElementValue("Supervisor", Supervisor.AKA);
                    client.SetElementValue("SuperName", Supervisor.AKA);
                    client.SetElementValue("supervisorID", Supervisor.ID.ToString());
                    client.SetFolderDirectory(Convert.ToString(JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath)), true);

                    // Only the first five entries of Employees go into Tech1 to Tech5; any further
                    // staff are not placed on the form.
                    if (Employees.Count > 0)
                    {
                        client.SetElementValue("Tech1", Employees[0].AKA);
                        client.SetElementValue("tech1ID", Employees[0].ID.ToString());
                        if (Employees.Count > 1)
                        {
                            client.SetElementValue("Tech2", Employees[1].AKA);
                            client.SetElementValue("tech2ID", Employees[1].ID.ToString());
                        }
                        if (Employees.Count > 2)
                        {
                            client.SetElementValue("Tech3", Employees[2].AKA);
                            client.SetElementValue("tech3ID", Employees[2].ID.ToString());
                        }
                        if (Employees.Count > 3)
                        {
                            client.SetElementValue("Tech4", Employees[3].AKA);
                            client.SetElementValue("tech4ID", Employees[3].ID.ToString());
                        }
                        if (Employees.Count > 4)
                        {
                            client.SetElementValue("Tech5", Employees[4].AKA);
                            client.SetElementValue("tech5ID", Employees[4].ID.ToString());
                        }
                    }
                    // A form number is requested from the operations preferences on every send,
                    // whether or not the form is later completed.
                    client.SetElementValue("FormNum", BusinessLogicLayer.Operations_Prefs.GetNextTimesheetNum());
                    // Equipment holds whichever equipment GetEquipmentData resolved last, so the
                    // description comes from that item only.
                    if (Equipment != null) client.SetElementValue("EquipmentDescription", Equipment.Descrip);

                    // Values are written into numbered elements on page 2: three lookup type IDs,
                    // then two shift-hour values from the preferences row with ID 1.
                    client.PageForm.set_EFromPage(426, 2, JalnoLor_Sys.GetLookupTypeID(1).ToString());
                    client.PageForm.set_EFromPage(427, 2, JalnoLor_Sys.GetLookupTypeID(2).ToString());
                    client.PageForm.set_EFromPage(428, 2, JalnoLor_Sys.GetLookupTypeID(3).ToString());
                    BusinessEntities.Operations_Prefs op = BusinessLogicLayer.Operations_Prefs.FindByID(1);
                    client.PageForm.set_EFromPage(432, 2, op.ShiftHours.ToString());
                    client.PageForm.set_EFromPage(433, 2, op.ShiftMaxHours.ToString());
                    // Every plant page is added from the same Prestart form in the configured form
                    // folder.
                    string form = JalnoLor_Sys.GetField(Constants.JalnoLor_SyFields.AIFormPath) + "Prestart.ActFrm";
                    // Pre-start pages start after the template and any add-on pages loaded
                    // above; c goes up by one for every plant page added, so page numbers line up
                    // only if each loop pass adds exactly one page.
                    short c = (short)(2 + addOnPages);
                    // Equipment is fetched fresh from the store here rather than taken from the
                    // projEquipments list loaded for the tab.
                    List<ProjectEquipment> projEquip = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.ProjectID, Project.ID);
                    if (projEquip != null)
                    {
                        Equipment pe;
                        string sjh;
                        string pt2;
                        List<PreStartIssue> qItems;
                        // cnt starts at 1 so element names run PlantID1, Description1, PlantID2
                        // and so on, while the list index is cnt minus 1.
                        for (int cnt = 1; cnt <= projEquip.Count; cnt++)
                        {
                            sjh = "PlantID" + cnt;
                            pt2 = "Description" + cnt;
                            pe = BusinessLogicLayer.Equipments.FindByID(projEquip[cnt - 1].EquipID);
                            // Only the first piece of equipment also fills the unnumbered
                            // equipmentID and PlantID elements.
                            if (cnt == 1)
                            {
                                client.SetElementValue("equipmentID", pe.ID.ToString());
                                client.SetElementValue("PlantID", pe.PlantID);
                            }
                            // Each plant page gets its own pre-start number, which is shown both
                            // in the Description element and in element 115 of that page.
                            string prestartNum = BusinessLogicLayer.Operations_Prefs.GetNextPrestartNum();
                            client.SetElementValue(sjh, pe.PlantID);
                            client.SetElementValue(pt2, pe.Descrip + " - " + prestartNum);
                            // Worked example: with both add-ons found, c starts at 4, so the first
                            // plant page is written as page 4 and the second as page 5.
                            client.AddPageToForm(form, -1);
                            client.PageForm.set_EFromPage(1, c, DateTime.Today.ToShortDateString());
                            client.PageForm.set_EFromPage(3, c, pe.PlantID);
                            client.PageForm.set_EFromPage(4, c, pe.RegoNum);
                            client.PageForm.set_EFromPage(5, c, xcbSites.Text);
                            client.PageForm.set_EFromPage(6, c, Supervisor.AKA);
                            client.PageForm.set_EFromPage(7, c, pe.Descrip);
                            client.PageForm.set_EFromPage(105, c, pe.CurrentHours.ToString());
                            client.PageForm.set_EFromPage(107, c, pe.CurrentKilometres.ToString());
                            client.PageForm.set_EFromPage(112, c, pe.ID.ToString());
                            client.PageForm.set_EFromPage(113, c, Supervisor.ID.ToString());
                            client.PageForm.set_EFromPage(116, c, Project.ID.ToString());
                            client.PageForm.set_EFromPage(115, c, prestartNum);

                            // Element 114 takes the employee the equipment is issued to, or the
                            // supervisor's ID when IssuedTo is zero or less.
                            if (pe.IssuedTo > 0)
                            {
                                client.PageForm.set_EFromPage(114, c, pe.IssuedTo.ToString());
                            }
                            else
                            {
                                client.PageForm.set_EFromPage(114, c, Supervisor.ID.ToString());
                            }
                            // Equipment with a type gets only the issues for that asset type;
                            // untyped equipment gets every issue with ID 1 or above.
                            if (pe.EquipType > 0)
                            {
                                qItems = PreStartIssues.FindBy(Constants.PreStartIssueFields.AssetTypeID, "=", pe.EquipType, Constants.PreStartIssueFields.Title);
                            }
                            else
                            {
                                qItems = PreStartIssues.FindBy(Constants.PreStartIssueFields.ID, ">=", 1, Constants.PreStartIssueFields.Title);
                            }
                            // Issue titles go into every third element starting at 8; four issues
                            // fill elements 8, 11, 14 and 17.
                            short fld = 8;
                            foreach (PreStartIssue q in qItems)
                            {
                                client.PageForm.set_EFromPage(fld, c, q.Title);
                                fld += 3;
                            }
                            c++;
                            // The plant ID is also used as a key into MainForm, holding the
                            // equipment's current hours.
                            client.MainForm[pe.PlantID] = pe.CurrentHours.ToString();
                        }
                    }
                    // The JalnoLor window is made visible only after every element has been
                    // filled.
                    client.MDIFormVisible = true;
                }
                else
                {
                    // Reached when the description, the client or the project employee list is
                    // missing.
                    DevExpress.XtraEditors.XtraMessageBox.Show(string.Format("There is not enough information to populate the JalnoLor form. {0}Please compete the mandatory fields before sending to the field", Environment.NewLine), "Small problem");
                }
            }
        }
        #endregion
        #region "customs"
        /// <summary>
        /// Is the Form ready to be sent as an JalnoLor PDF
        /// All the information is on the Project form, so the form will
        /// hold the printed ready to go version of the PDF form used by
        /// the field. ie: the right pages, and fields inserted
        /// </summary>
        /// <returns></returns>
        private bool IsAIConditions()
        {
            // The SDK file is checked by a relative name, so the test depends on the current
            // working directory. It also needs a supervisor and at least one project employee and
            // one piece of project equipment.
            if (File.Exists("JalnoLor SDK.dll") && !string.IsNullOrEmpty(xcbSupervisor.Text) && projEmployees != null && projEmployees.Count > 0 && projEquipments != null && projEquipments.Count > 0)
            {
                // In complex-calculation mode at least one project charge rate is needed as well.
                if (GlobalVars.gboolComplexCalcs)
                {
                    if (projChargeRates != null && projChargeRates.Count > 0)
                    {
                        btnJalnoLor.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                        txtInkFieldEmail.Visible = true;
                        lblInkEmail.Visible = true;
                        return true;
                    }
                }
                else
                {
                    btnJalnoLor.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                    txtInkFieldEmail.Visible = true;
                    lblInkEmail.Visible = true;
                    return true;
                }
            }
            // This method only ever shows the button and email controls; on false it leaves their
            // visibility as it was, and the callers shown ignore the result.
            return false;
        }
        /// <summary>
        /// Calculation of totals of Project Costs.
        /// In the Project Preferences, there is an option to choose whether to give
        /// the new or the old version. The new version shows a group breakdown of
        /// charges with all categories of labour displayed in one group.
        /// 
        /// The old version shows a breakdown of labour, % tools and equipment, and materials.
        /// </summary>
        private void CalcTotals()
        {
            // Each total starts at zero with one decimal place, 0.0, before Projects.CalcTotals
            // fills it through its ref parameters.
            decLabourTotal = new decimal(0, 0, 0, false, 1);
            decEquipTotal = new decimal(0, 0, 0, false, 1);
            decAccommodationTotal = new decimal(0, 0, 0, false, 1);
            decTravelTotal = new decimal(0, 0, 0, false, 1);
            decMealsTotal = new decimal(0, 0, 0, false, 1);
            decAllTotal = new decimal(0, 0, 0, false, 1);
            decMaterialsTotal = new decimal(0, 0, 0, false, 1);
            decInvoiceTotal = new decimal(0, 0, 0, false, 1);
            decPaidTotal = new decimal(0, 0, 0, false, 1);
            decLabourHours = new decimal(0, 0, 0, false, 1);
            // The dictionary gets one zero entry (0.00) for every charge group, so groups with no
            // charges still show a value.
            chargesByGroup.Clear();
            List<ChargeGroup> lstCg = ChargeGroups.Find();
            foreach (ChargeGroup c in lstCg)
            {
                chargesByGroup.Add(c.ID, new decimal(0,0,0,false,2));
            }
            decimal decOverheadTotal = new decimal(0, 0, 0, false, 2);
            // All totals, including the per-group amounts, are computed by Projects.CalcTotals
            // from intID; the overhead total is returned but not displayed here.
            Projects.CalcTotals(intID, ref decLabourTotal, ref decEquipTotal, ref decMaterialsTotal, ref decAccommodationTotal, ref decTravelTotal, ref decMealsTotal, ref decAllTotal, ref decLabourHours, ref decInvoiceTotal, ref decPaidTotal, ref decOverheadTotal, ref chargesByGroup);
            lblTotal.Text = string.Format("{0:c}", decAllTotal);
            lblPOTotal.Text = string.Format("{0:c}", Project.POValue);
            lblAccruedTotal.Text = string.Format("{0:c}", decAllTotal);
            lblInvoicedTotal.Text = string.Format("{0:c}", decInvoiceTotal);
            // Worked example: a PO value of 10,000 with 4,000 invoiced and 2,500 paid shows a PO
            // balance of 6,000 and 1,500 invoice outstanding.
            lblPOBalance.Text = string.Format("{0:c}", Project.POValue - decInvoiceTotal);
            lblAccruedBalance.Text = string.Format("{0:c}", decAllTotal - decInvoiceTotal);
            lblInvOutstanding.Text = string.Format("{0:c}", decInvoiceTotal - decPaidTotal);

            // The total turns red once accruals reach the PO value, so a PO value of zero makes
            // any total red.
            if (decAllTotal >= Project.POValue) lblTotal.ForeColor = Color.Red;
            // This layout choice reads the ComplexCalculations project preference, while
            // IsAIConditions reads GlobalVars.gboolComplexCalcs.
            if (Convert.ToBoolean(ProjectPrefs.GetField(Constants.ProjectPrefFields.ComplexCalculations)))
            {
                // Rows are placed 25 pixels apart from y = 25, with values 150 pixels right of
                // their labels; the per-group labels are added to grpAccruals on each call.
                int x = 22;
                int y = 25;
                foreach (KeyValuePair<int, decimal> keyValuePair in chargesByGroup)
                {
                    Label lblGrp = new Label();
                    ChargeGroup cg = ChargeGroups.FindByID(keyValuePair.Key);
                    if (cg != null) lblGrp.Text = cg.Groupname + ":";
                    lblGrp.Font = new System.Drawing.Font("Tahoma", 8.25F, FontStyle.Regular);
                    Label lblValue = new Label();
                    lblValue.Text = string.Format("{0:c}", keyValuePair.Value);
                    lblValue.Font = new System.Drawing.Font("Tahoma", 8.25F, FontStyle.Bold);
                    lblGrp.Location = new Point(x, y);
                    lblGrp.Size = new Size(150, 15);
                    lblValue.Location = new Point(x + 150, y);
                    grpAccruals.Controls.Add(lblGrp);
                    grpAccruals.Controls.Add(lblValue);
                    y += 25;
                }
                // Worked example: with three charge groups the loop ends with y at 100, so
                // materials go at 100, the accommodation line at 125, the rule at 150 and the
                // total at 168.
                lblLabourLabel.Visible = false;
                lblLabourTotal.Visible = false;
                lblEquipTotal.Visible = false;
                lblEquipLabel.Visible = false;
                lblFuelLabel.Visible = false;
                lblFuel.Visible = false;
                lblMaterials.Text = string.Format("{0:c}", decMaterialsTotal);
                lblMaterialsLabel.Location = new Point(x+3,y);
                lblMaterials.Location = new Point(x + 153, y);
                lblMaterials.ForeColor = Color.Black;
                y += 25;
                // Accommodation, meals and travel are shown together as one amount.
                decimal dec9 = decAccommodationTotal + decMealsTotal + decTravelTotal;
                lblAccommodation.Text = string.Format("{0:c}", dec9);
                lblATMLabel.Location = new Point(x+3,y);
                lblAccommodation.Location = new Point(x + 153, y);
                lblAccommodation.ForeColor = Color.Black;
                y += 25;
                lblLine.Location = new Point(x + 153, y);
                y += 18;
                lblTotal.Location = new Point(x + 153, y);
                lblTotalLabel.Location = new Point(x + 120, y);
            }
            else
            {


                lblLabourTotal.Text = string.Format("{0:c}", decLabourTotal);
                lblEquipTotal.Text = string.Format("{0:c}", decEquipTotal);
                lblMaterials.Text = string.Format("{0:c}", decMaterialsTotal);
                // The simple layout fills the fixed labour, equipment, materials and combined
                // accommodation labels without moving them.
                decimal dec3 = decAccommodationTotal + decMealsTotal + decTravelTotal;
                lblAccommodation.Text = string.Format("{0:c}", dec3);
            }
            // Recalculating also saves the project and writes an audit entry whenever the
            // mandatory fields pass.
            if (CheckMandatory())
            {

                GetDataFromControls();
                Project p = Project;
                Projects.Save(ref p);
                Utils.UpdateAudit("Recalc & Save Project: " + Project.ProjectNum, GlobalVars.gintUserID);
            }
        }

        private void AddSupervisorToProjectEmployees()
        {
            // Runs only when the project has no employee rows, so the supervisor is never linked
            // twice by this method.
            if (projEmployees == null || projEmployees.Count <= 0)
            {
                Employee emp = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
                ProjectEmployee pe = new ProjectEmployee();
                pe.EmpID = emp.ID;
                pe.ProjectID = Project.ID;
                // Only the stored link row is written; projEmployees and Employees are not changed
                // here.
                ProjectEmployees.Save(ref pe);
            }
        }
        private void xcbClient_EditValueChanged(object sender, EventArgs e)
        {
            // The warning needs both a client on hold and the CancelCreditHold invoice preference;
            // it only shows a message and leaves the selection in place.
            if (Customers.IsAccountOnHold(Convert.ToInt32(xcbClient.EditValue)) && Convert.ToBoolean(Invoice_Prefs.GetField(Constants.Invoice_PrefFields.CancelCreditHold)))
            {
                DevExpress.XtraEditors.XtraMessageBox.Show(string.Format("This client is on Credit Hold!{0}This project cannot be saved against this client until the account is brought into line with terms and conditions", Environment.NewLine), "WARNING !");
            }
        }

        private void GetEquipmentData()
        {
            // boolAssets makes the load happen once; later calls return without touching the
            // lists.
            if (!boolAssets)
            {
                projEquipments = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.ProjectID, Project.ID);
                foreach (ProjectEquipment pe in projEquipments)
                {
                    // The Equipment field is overwritten on each pass, so it ends up holding the
                    // last equipment found, or null if that lookup failed.
                    Equipment = BusinessLogicLayer.Equipments.FindByID(pe.EquipID);
                    if (Equipment != null) Equipments.Add(Equipment);
                }
                bsEquipment.DataSource = Equipments;
                // Loading equipment or staff can meet the JalnoLor conditions, so those
                // conditions are checked again after each load.
                IsAIConditions();
                // The flag is set only after binding and the condition check have run.
                boolAssets = true;
            }
        }

        private void GetPeopleData()
        {
            // Same once-only pattern as the equipment loader, keyed by boolPeople.
            if (!boolPeople)
            {
                projEmployees = ProjectEmployees.FindBy(Constants.ProjectEmployeeFields.ProjectID, Project.ID);
                foreach (ProjectEmployee ep in projEmployees)
                {
                    // Employee ends up as the last employee found, and only non-null lookups are
                    // added to Employees.
                    Employee = BusinessLogicLayer.Employees.FindByID(ep.EmpID);
                    if (Employee != null) Employees.Add(Employee);
                }
                bsEmployees.DataSource = Employees;
                IsAIConditions();
                boolPeople = true;
            }
        }

        private void GetInspectionsData()
        {
            // This loader and those below follow the same pattern: fetch the rows for the project,
            // bind them, then set the flag so the fetch is not repeated.
            if (!boolInspections)
            {
                prestarts = PreStarts.FindBy(Constants.PreStartFields.ProjectID,Project.ID);
                bsPrestarts.DataSource = prestarts;
                boolInspections = true;
            }
        }

        private void GetTimesheetData()
        {
            if (!boolTimesheets)
            {
                timesheets = TimeSheets.FindBy(Constants.TimeSheetFields.ProjectID,Project.ID);
                bsTimeSheets.DataSource = timesheets;
                boolTimesheets = true;
            }
        }

        private void GetDocsData()
        {
            if (!boolDocs)
            {
                docs = BusinessLogicLayer.DocManagement.ShortFindBy(Constants.DocManagementFields.ProjectID, Project.ID);
                docTypes = DocTypes.Find();
                docCats = DocCategorys.Find();
                bsDocs.DataSource = docs;
                bsDocTypes.DataSource = docTypes;
                bsDocCategories.DataSource = docCats;
                boolDocs = true;
            }
        }

        private void GetCallData()
        {
            if(!boolCalls)
            {
                phoneCalls = PhoneCalls.FindBy(Constants.PhoneCallsFields.ProjectID, Project.ID);
                bsPhoneCalls.DataSource = phoneCalls;
                boolCalls = true;
            }
        }

        private void GetPOData()
        {
            if(!boolPOs)
            {
                purchaseOrders = PurchaseOrders.FindBy(Constants.PurchaseOrderFields.ProjectID, Project.ID);
                bsPurchaseOrders.DataSource = purchaseOrders;
                boolPOs = true;
            }
        }

        private void GetCOData()
        {
            if(!boolCOs)
            {
                custOrders = CustomerOrders.FindBy(Constants.CustomerOrderFields.ProjectID, Project.ID);
                bsCustomerOrders.DataSource = custOrders;
                boolCOs = true;
            }
        }

        private void GetPCRData()
        {
            if(!boolPCRs)
            {
                projChargeRates = ProjectChargeRates.FindBy(Constants.ProjectChargeRateFields.ProjectID,Project.ID);
                bsProjectChargeRates.DataSource = projChargeRates;
                boolPCRs = true;
            }
        }

        private void GetInvoiceData()
        {
            if(!boolInvoices)
            {
                invoices = InvoiceHeaders.FindBy(Constants.InvoiceHeaderFields.ProjectID, Project.ID);
                invStatus = InvoiceStatus.Find();
                bsInvoices.DataSource = invoices;
                bsInvStatus.DataSource = invStatus;
                boolInvoices = true;
            }
        }

        private void GetStockData()
        {
            if(!boolStock)
            {
                // Stock serials are looked up by intID rather than Project.ID.
                stockSerials = StockSerials.FindBy(Constants.StockSerialFields.ProjectID, intID);
                bsStockSerials.DataSource = stockSerials;
                boolStock = true;
            }
        }

        private void GetTasksData()
        {
            if (!boolTasks)
            {
                // Tasks are also keyed by intID, and the task status list is loaded with them for
                // the status lookup.
                tasks = Tasks.FindBy(Constants.TaskFields.ProjectID, intID);
                taskStatuses = TaskStatus.Find();
                bsTasks.DataSource = tasks;
                bsTaskStatus.DataSource = taskStatuses;
                boolTasks = true;
            }
        }
        #endregion

        /// <summary>
        /// Releases the designer components and the Equipment object last set by GetEquipmentData,
        /// only on the managed disposing path.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }
                // Setting Equipment to null after disposal means a second Dispose call skips it.
                if ((this.Equipment != null))
                {
                    Equipment.Dispose();
                    this.Equipment = null;
                }
            }
            base.Dispose(disposing);
        }
    }
}
