/*
 * Fills a job form's asset, parts and staff fields from business-layer lookups as the user closes
 * combo boxes, changes the job status or switches tabs. Choosing equipment loads it into the
 * shared Equipment field, may pull in its customer, and scans its pre-start notes so unresolved
 * issues can be copied into the safety notes. Choosing employees sets the Raiser, Requester,
 * Tech1, Tech2 and Supervisor fields. Tech1 must be set before the Arrow branch of the parts
 * button runs, because that branch writes the tech's van stock to a CSV file and emails it. Tech
 * choices can also trigger certification alerts, and a status change can open a follow-up job or
 * add service parts.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Mail;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraNavBar;
using DevExpress.XtraScheduler;
using DevExpress.XtraTreeList;
using DevExpress.XtraWizard;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using Arrow.BusinessEntities;
using Arrow.BusinessLogicLayer;
using DevExpress.XtraTab;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraBars;
using UpdateTablets;
using System.Reflection;
using System.Resources;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        /// <summary>
        /// Loads equipment either by the given ID or, when eID is 0, by the EquipID field, which is
        /// first read from the equipment combo if it is also 0. The result is stored in the shared
        /// Equipment field before the null check. A null result therefore clears Equipment but
        /// leaves the form fields untouched. Everything after the null check, including
        /// CheckForPreStartIssues and AddIssuesToJob, depends on Equipment being set.
        /// </summary>
        private void GetEquipmentDetails(int eID)
        {
            if (eID == 0)
            {
                // An ID already held in EquipID wins over the combo's current value: with EquipID
                // 7 and the combo showing 9, equipment 7 is loaded.
                if (EquipID == 0)
                {
                    EquipID = Convert.ToInt32(xcbEquipment.EditValue);
                }
                Equipment = Equipments.FindByID(EquipID);
            }
            else
            {
                Equipment = Equipments.FindByID(eID);
            }
            if (Equipment != null)
            {
                txtEquipDescrip.Text = Equipment.Descrip;
                xcbEquipType.EditValue = Equipment.EquipType;
                // Address, suburb, state and postcode go on separate lines of the location memo.
                memoLocation.Text = Equipment.Address + Environment.NewLine + Equipment.Suburb + Environment.NewLine + Equipment.State + Environment.NewLine + Equipment.PostCode;
                txtLat.Text = Equipment.Latitude;
                txtLong.Text = Equipment.Longtitude;
                spinLastServicedHours.Value = Equipment.LastServicedHours;
                spinLastServicedKs.Value = Equipment.LastServicedKilometres;
                spinCurrentHours.Value = Equipment.CurrentHours;
                spinCurrentKlms.Value = Equipment.CurrentKilometres;
                // & binds tighter than ||, so the map button shows when both latitude and
                // longitude are set, or when an address is set. A single coordinate without an
                // address is not enough. Nothing here hides the button, so otherwise it keeps
                // whatever visibility it had before.
                if (!string.IsNullOrEmpty(Equipment.Longtitude) & !string.IsNullOrEmpty(Equipment.Latitude) || !string.IsNullOrEmpty(Equipment.Address))
                {
                    btnMap.Visible = true;
                }
                //retrieve previous equipment notes only when creating a new item, otherwise this just reprocesses the equip text field
                if (boolNew && !string.IsNullOrWhiteSpace(Equipment.Notes))
                {
                    memoDescription.Text += Environment.NewLine + Equipment.Notes;
                }
                // The customer is taken from the equipment only when the customer combo is still
                // blank and the equipment has a positive customer ID, so a customer the user
                // already chose is kept.
                if (string.IsNullOrWhiteSpace(xcbCustomer.Text) && Equipment.CustomerID > 0)
                {
                    xcbCustomer.EditValue = Equipment.CustomerID;
                    GetCustomerDetails(Equipment.CustomerID);
                    if (IsDisposed) return;     // closed for a client on credit hold
                }
                // The prompt defaults to No (Button2), so pressing Enter leaves the safety notes
                // unchanged.
                if (CheckForPreStartIssues())
                {
                   if( XtraMessageBox.Show("Previous pre-start issues have been found that are not yet resolved." + Environment.NewLine + " Do you want to add them to this job now?", "Unresolved Issues Found!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                   {
                       AddIssuesToJob();
                   }
                }
            }
        }
        /// <summary>
        /// Stores the combo's ID in EquipID before loading, so an ID of 0 falls into the
        /// combo-reading branch of GetEquipmentDetails.
        /// </summary>
        private void xcbEquipment_Closed(object sender, ClosedEventArgs e)
        {
            EquipID = Convert.ToInt32(xcbEquipment.EditValue);
            GetEquipmentDetails(EquipID);
        }
        /// <summary>
        /// Joins the customer's two address lines, suburb and state with single spaces, so an empty
        /// Addr2 leaves a double space between Addr1 and the suburb.
        /// </summary>
        private void FillAddressFromCustomer()
        {
            memoAddress.Text = Customer.Addr1.Trim() + " " + Customer.Addr2.Trim() + " " + Customer.Suburb.Trim() + " " + Customer.State.Trim();
        }
        /// <summary>
        /// Builds the same one-line address from the current Equipment, which has no second address
        /// line.
        /// </summary>
        private void FillAddressFromAsset()
        {
            memoAddress.Text = Equipment.Address.Trim() + " " + Equipment.Suburb.Trim() + " " + Equipment.State.Trim();
        }
        /// <summary>
        /// Returns true when any pre-start recorded for the current equipment has notes containing
        /// one of six severity or safety keywords. An empty list, or notes that are all blank, give
        /// false. Requires Equipment to be non-null. The local hasIssues shadows the form member of
        /// the same name, and this method leaves that member alone.
        /// </summary>
        private bool CheckForPreStartIssues()
        {
            List<PreStart> preStarts = new List<PreStart>();
            bool hasIssues = false;
            preStarts = PreStarts.FindBy(PreStartFields.EquipmentID, Equipment.ID);
            if (preStarts.Count > 0)
            {
                int k;
                foreach (PreStart preStart in preStarts)
                {
                    // A null Notes value is treated as empty, so the blank check below skips it.
                    string notes = (preStart.Notes ?? string.Empty).ToUpper();
                    if (!string.IsNullOrWhiteSpace (notes))
                    {
                        // Matching is by substring on the upper-cased text, so it ignores case:
                        // notes of "minor oil leak" become "MINOR OIL LEAK" and match MINOR. A
                        // longer word that contains a keyword, such as "MAJORITY", also matches.
                        // Every keyword is tested even after one has matched, which gives the same
                        // result.
                        k = notes.IndexOf("MINOR");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                        k = notes.IndexOf("MAJOR");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                         k = notes.IndexOf("MODERATE");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                         k = notes.IndexOf("SERIOUS");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                         k = notes.IndexOf("EXTREME");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                         k = notes.IndexOf("SAFETY");
                        if (k > -1)
                        {
                            hasIssues = true;
                        }
                    }
                }
            }
            return hasIssues;
        }
        /// <summary>
        /// Appends one heading per unsynced pre-start to the safety notes. The first entry, written
        /// while the memo is empty, gets no leading line break.
        /// </summary>
        private void AddIssuesToJob()
        {
            // Every pre-start for the equipment is appended, in the order FindBy returns them,
            // including ones whose notes matched no keyword in CheckForPreStartIssues. Each entry
            // is a heading with the form number and pre-start date, followed by its notes and a
            // trailing line break.
            List<PreStart> preStarts = new List<PreStart>();
            preStarts = PreStarts.FindBy(PreStartFields.EquipmentID, Equipment.ID);
            foreach (PreStart preStart in preStarts)
            {
                if (string.IsNullOrWhiteSpace(memoSafetyNotes.Text))
                {
                    memoSafetyNotes.Text += "Inspection: " + preStart.FormNum + " (" + preStart.PreStartDate + " )";
                    memoSafetyNotes.Text += Environment.NewLine + preStart.Notes + Environment.NewLine;
                }
                else
                {
                    memoSafetyNotes.Text += Environment.NewLine + "Inspection: " + preStart.FormNum + " (" + preStart.PreStartDate + " )";
                    memoSafetyNotes.Text += Environment.NewLine + preStart.Notes + Environment.NewLine;
                }
            }
            // Sets the form-level hasIssues member, not the local variable inside
            // CheckForPreStartIssues, so other code on the form can see that pre-start notes were
            // copied into this job.
            hasIssues = true;
        }
        /// <summary>
        /// With the Arrow preference on, the box only shows or hides the parts button, and checking
        /// it is refused until a tech is allocated. With the preference off, the box shows or hides
        /// the parts tab and the parts button together.
        /// </summary>
        private void chkParts_CheckedChanged(object sender, EventArgs e)
        {
            if (Convert.ToBoolean(Account_Prefs.GetField(Account_PrefsFields.UseArrow)))
            {
                if (chkParts.CheckState == CheckState.Checked )
                {
                    if (xcbAllocated.Text.Trim() != String.Empty)
                    {
                        btnParts.Visible = true;
                    }
                    else
                    {
                        // The box is unchecked again so it does not stay ticked while no tech is
                        // allocated.
                        XtraMessageBox.Show("This job must be assigned to a tech before the parts list can be updated", "Small problem");
                        chkParts.Checked = false;
                    }
                    
                }
                else
                {
                    btnParts.Visible = false;
                }
            }
            else
            {
                if (chkParts.CheckState == CheckState.Checked)
                {
                    xTabParts.PageVisible = true;
                    btnParts.Visible = true;
                    btnPickingList.Visible = true;
                }
                else
                {
                    xTabParts.PageVisible = false;
                    btnParts.Visible = false;
                    btnPickingList.Visible = true;
                }
            }
        }
        /// <summary>
        /// Re-reads the job's parts by intID and rebinds the parts binding source, replacing the
        /// shared parts list that btnRaisePO_ItemClick iterates.
        /// </summary>
        public void ReloadParts()
        {
            parts = Parts.FindBy(PartFields.JobID, intID);
            bsParts.DataSource = parts;
        }
        /// <summary>
        /// Creates and saves one part of quantity 1 on the current Job for the service item's stock
        /// item, copying only the stock item's parent ID. Every cost, code, courier, location and
        /// vehicle field is zeroed or emptied. When the stock item is not found, nothing is saved
        /// and no message is shown. The method runs once per service stock item, so an item listed
        /// twice gives two parts.
        /// </summary>
        private void AddPartToJob(EquipmentServiceStockItem serviceItem)
        {
            StockItem stockItem = StockItems.FindByID(serviceItem.StockItemID);
            if (stockItem != null)
            {
                Part owner = new Part();
                owner.Qty =1;
                owner.StockItemID = stockItem.ID;
                owner.JobID = Job.ID;
                owner.PartParent = stockItem.ParentID;
                owner.StockSerialID = 0;
                owner.TaskID = 0;  
                owner.GLCostCode = 0;
                owner.BuyPrice = 0;
                owner.GLSaleCode = 0;
                owner.OrderNum = string.Empty;
                // Convert.ToDateTime of a null string returns DateTime.MinValue, so that is what
                // DateOut receives.
                owner.DateOut = Convert.ToDateTime(null);
                owner.CourierIn = 0;
                owner.CourierOut = 0;
                owner.InConsignmentNote = string.Empty;
                owner.OutConsignmentNote = string.Empty;
                owner.LocationCode = string.Empty;
                owner.LocationID = 0;
                owner.VehicleID = 0;
                
                Parts.Save(ref owner);
                owner = null;
            }
            stockItem = null;
        }
        /// <summary>
        /// Collects the stock item behind each part and, if any qualify, offers to raise purchase
        /// orders through ProcessJobParts. That form is shown non-modally before
        /// CreatePurchaseOrders is called on it. A stock item used by several parts is added once
        /// per part.
        /// </summary>
        private void btnRaisePO_ItemClick(object sender, ItemClickEventArgs e)
        {
            List<StockItem> POItems = new List<StockItem>();
            StockItem stkitm;
            foreach (Part part in parts)
            {
                stkitm = StockItems.FindByID(part.StockItemID);
                // The preference is read again for every part. A tracked item with 0 on hand and 0
                // on order qualifies in both modes, while a tracked item with 5 on hand qualifies
                // only when the preference is false.
                if (Convert.ToBoolean(Job_Prefs.GetField(Job_PrefFields.ShowAllPartsOrdering)))
                {
                    //qty in stck is less than one, and there are less than one on order.
                    if (stkitm.TrackStock && stkitm.OnHandQty < 1 && stkitm.OnOrderQty < 1)
                    {
                        POItems.Add(stkitm);
                    }
                }
                else
                {
                    //if it is a tracked item
                    if(stkitm.TrackStock )
                    {
                        POItems.Add(stkitm);
                    }
                }
            }
            
            // An empty list, such as for a job with no parts, skips the prompt entirely.
            if (POItems.Count > 0)
            {
                if (XtraMessageBox.Show("Some parts for this job are out of stock (and not currently on order). Would you like to raise a purchase order for these items?", "Items out of stock", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.Yes)
                {
                    ProcessJobParts ojobparts = new ProcessJobParts(POItems, intID);
                    ojobparts.Show();
                    ojobparts.CreatePurchaseOrders();
                }
            }
        }
        /// <summary>
        /// With the Arrow preference on, builds a stock file for the allocated tech's van and
        /// emails it; otherwise opens the stock browser for this job. The Arrow branch reads Tech1,
        /// which GetEmployeeDetails sets when the allocated combo closes. The combo text check is
        /// the only test made before Tech1 is used.
        /// </summary>
        protected void btnParts_Click(object sender, EventArgs e)
        {
            if (Convert.ToBoolean(Account_Prefs.GetField(Account_PrefsFields.UseArrow)))
            {
                if (xcbAllocated.Text.Trim() == String.Empty)
                {
                    XtraMessageBox.Show("This job must be assigned to a tech before the parts list can be updated.", "Small problem");
                    chkParts.Checked = false;
                    return;
                }
                List<NorlaVio.BusinessEntities.Vehicle> vehs = new List<NorlaVio.BusinessEntities.Vehicle>();
                // Only the first vehicle found for the tech is used when several exist.
                vehs = NorlaVio.BusinessLogicLayer.Vehicles.FindBy(VehicleFields.EmpID, Tech1.ID);
                if (vehs.Count > 0)
                {
                    NorlaVio.BusinessEntities.Vehicle veh = vehs[0];
                    // The file name is appended directly to the AIDataPath value, so that setting
                    // must end with a path separator. The full path is kept in the vanFileName
                    // field.
                    vanFileName = NorlaVio.BusinessLogicLayer.JalnoLor_Sys.GetField(JalnoLor_SyFields.AIDataPath).ToString() + "ArrowParts.csv";
                    List<LOCMAST> lcms = LOCMASTs.FindBy(Arrow.BusinessEntities.Constants.LOCMASTFields.STOCK_LOCATION, veh.VehicleID);
                    if (lcms.Count > 0)
                    {
                        // A StreamWriter opened on a path overwrites any earlier file, so each
                        // click rebuilds the list from scratch. Each line is the stock alpha and
                        // filler joined, a comma, then the stock code: alpha "AB", filler "12" and
                        // code "345" give "AB12,345". Only the first STKMAST match per location
                        // entry is written, and entries with no match are skipped.
                        StreamWriter sw = new StreamWriter(vanFileName);
                        List<STKMAST> stks;
                        foreach (LOCMAST lcm in lcms)
                        {
                            stks = STKMASTs.FindBy(Arrow.BusinessEntities.Constants.STKMASTFields.STOCK_CODE, lcm.STOCK_CODE);
                            if (stks.Count > 0)
                            {
                                sw.WriteLine(stks[0].STOCK_ALPHA.Trim() + stks[0].STOCK_FILLER.Trim() + "," + stks[0].STOCK_CODE.Trim());
                            }
                        }
                        // The writer is closed before EmailFile runs so the file is flushed and
                        // free for the attachment to read.
                        sw.Close();
                        sw.Dispose();
                        EmailFile(Tech1.Email, vanFileName);
                        XtraMessageBox.Show("Parts file for Van " + veh.VehicleID.Trim() + " has been successfully created and emailed!");
                    }
                    else
                    {
                        XtraMessageBox.Show("There were no parts found in the Arrow database for this van", "Please note");
                    }
                    veh = null;
                    lcms = null;
                }
                else
                {
                    XtraMessageBox.Show("No Van allocated to this Technician!", "Small problem");
                }
                vehs = null;
            }
            else
            {
                // The parts tab is selected first so the refreshed parts are on screen after the
                // browser closes. RefreshData runs only once the modal dialog returns.
                xtraTabJobs.SelectedTabPage = xTabParts;
                //open the parts form if it is not a link
                using (BrowseStockItems frmBrowse = new BrowseStockItems(this ))
                {
                    frmBrowse.ShowDialog();
                    RefreshData();
                }
            }
        }
        /// <summary>
        /// Sends the file as an attachment to one address, using the SMTP server and sender held in
        /// GlobalVars. A missing server or sender shows a message and returns before any mail is
        /// built. An empty recipient shows a different message and sends nothing. Disposing the
        /// MailMessage also disposes its attachment, which releases the file handle.
        /// </summary>
        private void EmailFile(string To, string fileName)
        {
            SmtpClient smtpClient = new SmtpClient();

            if (string.IsNullOrEmpty(GlobalVars.gstrSMTPServer.Trim()))
            {
                MessageBox.Show("Email configuration entries are missing. Please complete Communication Preferences before attempting to send email.", "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                return;
            }
            smtpClient.Host = GlobalVars.gstrSMTPServer;
            if (string.IsNullOrEmpty(GlobalVars.gstrSenderEmail))
            {
                MessageBox.Show("Email configuration entries are missing. Please complete Communication Preferences before attempting to send email.", "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                return;
            }
            if (string.IsNullOrEmpty(To))
            {
                MessageBox.Show("The parts list for this vehicle/location could not be updated for " + fileName, "No email address");
            }
            else
            {
                // The sender's display name is fixed, and MailAddress throws a FormatException if
                // the recipient string is not a valid address.
                MailAddress from = new MailAddress(GlobalVars.gstrSenderEmail, "NorlaVio");
                MailAddress sendTo = new MailAddress(To);

                using (MailMessage message = new MailMessage(from, sendTo))
                {
                    message.Subject = "New Parts File";
                    message.Body = "An updated parts file is attached.";
                    Attachment attachment = new Attachment(fileName);
                    message.Attachments.Add(attachment);
                    smtpClient .Send(message);
                }
                from = null;
                sendTo = null;
            }
            smtpClient = null;
        }
        /// <summary>
        /// Each Closed handler passes a role key and the combo's ID to GetEmployeeDetails. A blank
        /// combo is ignored, so clearing a combo does not clear the matching employee field.
        /// </summary>
        private void xcbBookedInBy_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbBookedInBy.Text.Trim()))
            {
                GetEmployeeDetails("Raiser",Convert.ToInt32(xcbBookedInBy.EditValue));
            }
        }
        private void xcbRequestedBy_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbRequestedBy.Text.Trim()))
            {
                GetEmployeeDetails("Requester",Convert.ToInt32(xcbRequestedBy.EditValue));
            }
        }
        private void xcbAllocated_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbAllocated.Text.Trim()))
            {
                GetEmployeeDetails("Tech1", Convert.ToInt32(xcbAllocated.EditValue));
            }
        }
        private void xcb2ndTech_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbAllocated.Text.Trim()))
            {
                GetEmployeeDetails("Tech2", Convert.ToInt32(xcb2ndTech.EditValue));
            }
        }
        private void xcbSupervisor_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbSupervisor.Text.Trim()))
            {
                GetEmployeeDetails("Supervisor",Convert.ToInt32(xcbSupervisor.EditValue));
            }
        }
        /// <summary>
        /// Looks up the employee and stores it in the field named by the role key: Raiser,
        /// Requester, Tech1, Tech2 or Supervisor. The role's email and SMS buttons are enabled when
        /// the employee has an address or a mobile. Nothing here disables them, so a later choice
        /// without contact details leaves them enabled. An ID of 0 or less, or an employee that is
        /// not found, changes nothing; an unrecognised key sets no field or button.
        /// </summary>
        private void GetEmployeeDetails(string xcb,int empID)
        {
            if (empID > 0)
            {
                Employee employee = Employees.FindByID(empID);
                if (employee != null)
                {
                    switch (xcb)
                    {
                        case "Raiser":
                            Raiser = employee;
                            break;
                        case "Requester":
                            Requester = employee;
                            break;
                        case "Tech1":
                            Tech1 = employee;
                            // Choosing the first tech is what reveals and enables the schedule
                            // button.
                            btnScheduleJob.Visible = true;
                            btnScheduleJob.Enabled = true;
                            break;
                        case "Tech2":
                            Tech2 = employee;
                            break;
                        case "Supervisor":
                            Supervisor = employee;
                            break;
                    }
                    if (!string.IsNullOrEmpty(employee.Email))
                    {
                        switch(xcb)
                        {
                            case "Raiser":
                                btnRaisedByEmail.Enabled = true;
                                break;
                            case "Requester":
                                btnRequestedByEmail.Enabled = true;
                                break;
                            case "Tech1":
                                btnAllocatedEmail.Enabled = true;
                                break;
                            case "Tech2":
                                btnTech2Email.Enabled = true;
                                break;
                            case "Supervisor":
                                btnSuperEmail.Enabled = true;
                                break;
                        }
                    }
                    if (!string.IsNullOrEmpty(employee.Mobile))
                    {
                        switch (xcb)
                        {
                            case "Raiser":
                                btnRaisedBySMS.Enabled = true;
                                break;
                            case "Requester":
                                btnRequestedBySMS.Enabled = true;
                                break;
                            case "Tech1":
                                btnAllocatedSMS.Enabled = true;
                                break;
                            case "Tech2":
                                btnTech2SMS.Enabled = true;
                                break;
                            case "Supervisor":
                                btnSuperSMS.Enabled = true;
                                break;
                        }
                    }
                    // Both Tech1 and Tech2 contain "Tech", so either choice runs the certification
                    // check when the EnforceCertification preference is on.
                    if (xcb.Contains("Tech") && Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.EnforceCertification)))
                    {
                        CheckCertifications(employee);
                    }
                }
                employee = null;
            }
        }
        /// <summary>
        /// Shows the SWMS button when the chosen job type requires it. Nothing here hides the
        /// button if a later type does not require it.
        /// </summary>
        private void xcbJobType_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrEmpty(xcbJobType.Text))
            {
                jobType = JobTypes.FindByID(Convert.ToInt32(xcbJobType.EditValue));
                if (jobType.SWMSRequired)
                {
                    btnSWMS.Visible = true;
                }
            }
        }
        /// <summary>
        /// Limits the category list to the chosen job type and falls back to every category when
        /// that type has none, so a type without categories still offers the full list.
        /// </summary>
        private void xcbJobType_EditValueChanged(object sender, EventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(xcbJobType.Text))
            {
                int xcat = Convert.ToInt32(xcbJobType.EditValue);
                jobCategories = JobCategorys.FindBy(JobCategoryFields.JobType, xcat);
                if (jobCategories.Count <= 0)
                {
                    jobCategories = JobCategorys.Find();
                }
                bsJobCategories.DataSource = jobCategories;
            }
        }
        /// <summary>
        /// Reacts only while the status combo has focus, so values set from code while it is
        /// unfocused do not set statusChanged or raise the prompts below.
        /// </summary>
        private void xcbJobStatus_EditValueChanged(object sender, EventArgs e)
        {
            if (xcbJobStatus.Focused)
            {
                statusChanged = true;
                
                switch(xcbJobStatus.Text.Trim())
                {
                    case "Job Done":
                            if (XtraMessageBox.Show( "Do you want to create a job for the annual maintenance on this equipment?", "Annual Maintenance", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                            {
                                // The form class comes from the JobForm preference. A value
                                // matching none of the five cases keeps the plain BaseJob created
                                // first. The new form is modal with this form as owner, and the
                                // return skips the rest of the handler.
                                BaseJob X;
                                X = new BaseJob();
                                switch  (Convert.ToInt32(Job_Prefs.GetField(Job_PrefFields.JobForm)))
                                {
                                    case (Int32)JobForms.Job1 :
                                        X = new CRUD1Job (0);
                                        break;
                                    case (Int32)JobForms.Job2 :
                                        X = new CRUD2Job (0);
                                        break;
                                    case (Int32)JobForms.Job3 :
                                        X = new CRUD3Job (0);
                                        break;
                                    case (Int32)JobForms.Job4 :
                                        X = new CRUD4Job (0);
                                        break;
                                    case (Int32)JobForms.Job5 :
                                        X = new CRUD5Job (0);
                                        break;
                                }
                                X.ShowDialog(this);
                                X = null;
                                return;
                            }
                        break;
                    case "Ready to be Invoiced":
                        // Adds service parts from the last EquipmentService that FindBy returns
                        // for this job, one part of quantity 1 per service stock item via
                        // AddPartToJob. For example, a job with two services, where the second
                        // lists three stock items, gains three parts. RefreshData runs even when
                        // no service is found.
                        if (chkSM.Checked)
                        {
                            if (XtraMessageBox.Show("Do you want to include service parts in this job?", "Equipment Service", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                            {
                                xtraTabJobs.SelectedTabPage = xTabParts;
                                List<EquipmentService> lstEqServices = EquipmentServices.FindBy(EquipmentServiceFields.JobID, Job.ID);
                                if (lstEqServices.Count > 0)
                                {
                                    List<EquipmentServiceStockItem> lstEquipServStockitms = EquipmentServiceStockItems.FindBy(EquipmentServiceStockItemFields.ServiceID, lstEqServices[lstEqServices.Count - 1].ID);
                                    foreach (EquipmentServiceStockItem serviceItem in lstEquipServStockitms)
                                    {
                                        AddPartToJob(serviceItem);
                                    }
                                    lstEquipServStockitms = null;
                                }
                                RefreshData();
                                lstEqServices = null;
                            }
                        }
                        break;
                }
            }
         }
        /// <summary>
        /// Checks whether the tech holds a certification for the equipment in the combo. If alerts
        /// are configured, it emails the CertAlertsAddress preference about a missing or
        /// soon-expiring certification. certstatus ends as the fewest days to expiry among
        /// certificates expiring within 30 days, which may be negative, or stays 99 when none is
        /// that close. Nothing happens unless both the tech ID and the equipment ID are positive.
        /// </summary>
        private void CheckCertifications(Employee tech)
        {
            bool certed = false;
            int certstatus = 99; // some arbitrary big number not used by any status
            int eqID = Convert.ToInt32(xcbEquipment.EditValue);
            if ((tech.ID > 0) && (eqID > 0))
            {
                List<Certification> certs = Certifications.FindBy(CertificationFields.EmployeeID, "=", tech.ID, CertificationFields.AssetID, "=", eqID);
                if (certs.Count > 0)
                {
                    certed = true; 
                    foreach (Certification cert in certs)
                    {
                        // The 30-day test below also runs for expired certificates, so certstatus
                        // can drop below 0. The certstatus >= 0 guard stops a later expired
                        // certificate from resetting it to 0. Expiry 5 days ago gives 0 here, then
                        // -5 below. Expiry in 10 days gives 10, and expiry in 45 days leaves 99.
                        if (System.DateTime.Today >= cert.ExpiryDate && certstatus >= 0)
                        {
                            certstatus = 0; // expired
                        }
                        if (System.DateTime.Today.AddDays(30) >= cert.ExpiryDate)
                        {
                            if (certstatus > (cert.ExpiryDate - System.DateTime.Today).Days)
                            {
                                certstatus = (cert.ExpiryDate - System.DateTime.Today).Days; // 30 days before expiry
                            }
                        }
                    }
                }
                else
                {
                    certed = false; 
                }
                //notify compliance manager
                if (certed)
                {
                    // Any value of 30 or less, including 0 and the negatives from expired
                    // certificates, sends the renewal alert; 99 sends nothing.
                    if (certstatus <= 30)
                    {
                        if (!string.IsNullOrEmpty(Operations_Prefs.GetField(Operations_PrefsFields.CertAlertsAddress).ToString()))
                        {
                            NorlaVio.BusinessEntities.WAP_Sys _wapsys = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);
                            Equipment _equipment = Equipments.FindByID(eqID);
                            Employee _emp = Employees.FindByID(tech.ID);
                            Notification message = new Notification();
                            message.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.CertAlertsAddress).ToString();
                            string subject = "Employee certification due for renewal.";
                            string words = _emp.AKA + "'s certification/license for " + _equipment.PlantID + " " + _equipment.Descrip + " is due for renewal on: " + certs[0].ExpiryDate.Date + Environment.NewLine +  "Please arrange for appropriate training/licensing.";
                            message.Message = subject + Environment.NewLine + words;
                            // The EnforceCertification preference chooses between the
                            // Notifications sender and a CRUDNotification that uses the SMTP
                            // settings in GlobalVars.
                            if (Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.EnforceCertification)))
                            {
                                Notifications.SendEmail(message, subject, null);
                            }
                            else
                            {
                                using (CRUDNotification notif = new CRUDNotification(0, 0, "EMAIL", message.Message, message.NotificationAddress , _wapsys.ComplianceEmails))
                                {
                                    notif.SendEmail(GlobalVars.gstrSMTPServer, GlobalVars.gstrSenderEmail, message, subject, null);
                                }
                            }
                            _wapsys = null;
                        }
                    }
                }
                else
                {
                    // When the tech has no certification record at all, the not-certified alert
                    // goes to the same address, provided that preference is set.
                    if (!string.IsNullOrEmpty(Operations_Prefs.GetField(Operations_PrefsFields.CertAlertsAddress).ToString()))
                    {
                        NorlaVio.BusinessEntities.WAP_Sys _wapsys = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);
                        Equipment _equipment = Equipments.FindByID(eqID);
                        Employee _emp = Employees.FindByID(tech.ID);
                        Notification message = new Notification();
                        message.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.CertAlertsAddress).ToString();
                        string subject = "Employee NOT certified for machine";
                        string words = "Employee NOT certified for machine - " + _emp.AKA + " has submitted an inspection form for equipment " + _equipment.PlantID + " " + _equipment.Descrip + "." + Environment.NewLine + "There is no record of a certification for " + _emp.AKA+ "on this equipment.";
                        message.Message = subject+ Environment.NewLine + words;
                        if (Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.EnforceCertification)))
                        {
                            Notifications.SendEmail(message, subject, null);
                        }
                        else
                        {
                            using (CRUDNotification notif = new CRUDNotification(0, 0, "EMAIL", message.Message, message.NotificationAddress, _wapsys.ComplianceEmails))
                            {
                                notif.SendEmail(GlobalVars.gstrSMTPServer, GlobalVars.gstrSenderEmail, message, subject, null);
                            }   
                        }
                        _wapsys = null;
                    }
                }
            }
        }
        /// <summary>
        /// Loads each tab's data only when that tab is selected, and again on every later
        /// selection, so switching back to a tab refreshes it. Tabs not listed here load nothing.
        /// </summary>
        private void xtraTabJobs_SelectedPageChanged(object sender, TabPageChangedEventArgs e)
        {
            if (xtraTabJobs.SelectedTabPage == xtabActivities)
            {
                GetActivityData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabJobHistory)
            {
                GetHistoryData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabJobInvoices)
            {
                GetInvoiceData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabJobsTasks)
            {
                GetTasksData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabPics)
            {
                GetPhotoData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabPOs)
            {
                GetPOData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabJobsDocs)
            {
                GetDocsData();
            }
            if (xtraTabJobs.SelectedTabPage == xTabSWMS)
            {
                GetSWMSData();
            }
       }
    }
}
