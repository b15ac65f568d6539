/*
 * Wires the job form's communication and lookup controls: it enables and colours the email and SMS
 * buttons for each party on the job, and builds job summaries for SMS and email notification
 * dialogs. It also maps the job location and fills and opens the AI form from the job, customer,
 * equipment and history data. It loads customer and client details when their combos close. The
 * event handlers share the form's Customer, Client, Tech1, Tech2, Supervisor, Job and Equipment
 * fields, so these must be loaded before the buttons are used. GetCustomerDetails can close and
 * dispose the form through GetClientDetails, so callers check IsDisposed afterwards.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface.Maps;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

using DevExpress.XtraGrid.Views;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraPrinting;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraReports.UI;

using System.IO;
using System.ComponentModel;
using System.Text;
using System.Xml.XPath;
using System.Drawing;
using System.Net.Mail;
using System.Reflection;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Summary description for BaseJob.
    /// </summary>
    public partial class BaseJob : DevExpress.XtraEditors.XtraForm
    {
        #region Common Buttons
        // Enabling and disabling them here means only need to change code in one place
        public void CheckEmailStatus()
        {
            // Each of the five parties is checked on its own. A party with an email gets its
            // button enabled and painted green, and hasEmail is set. A party with an empty email
            // gets its button disabled. A null party leaves its button as it was. When email is
            // off globally, no button changes here, and hasEmail is only ever set to true by this
            // method.
            if (GlobalVars.gboolEmail)
            {
                if (Customer != null)
                {
                    if (!string.IsNullOrEmpty(Customer.Email))
                    {
                        this.btnEmail.Enabled = true;
                        hasEmail = true;
                        this.btnEmail.Appearance.BackColor = Color.Green;
                    }
                    else this.btnEmail.Enabled = false;
                }
                if (Client != null)
                {
                    if (!string.IsNullOrEmpty(Client.Email))
                    {
                        this.btnClientEmail.Enabled = true;
                        hasEmail = true;
                        this.btnClientEmail.Appearance.BackColor = Color.Green;
                    }
                    else this.btnClientEmail.Enabled = false;
                }
                if (Tech1 != null)
                {
                    if (!string.IsNullOrEmpty(Tech1.Email))
                    {
                        this.btnAllocatedEmail.Enabled = true;
                        hasEmail = true;
                        this.btnAllocatedEmail.Appearance.BackColor = Color.Green;
                    }
                    else this.btnAllocatedEmail.Enabled = false;
                }
                if (Tech2 != null)
                {
                    if (!string.IsNullOrEmpty(Tech2.Email))
                    {
                        this.btnTech2Email.Enabled = true;
                        hasEmail = true;
                        this.btnTech2Email.Appearance.BackColor = Color.Green;
                    }
                    else this.btnTech2Email.Enabled = false;
                }
                if (Supervisor != null)
                {
                    if (!string.IsNullOrEmpty(Supervisor.Email))
                    {
                        this.btnSuperEmail.Enabled = true;
                        hasEmail = true;
                        this.btnSuperEmail.Appearance.BackColor = Color.Green;
                    }
                    else this.btnSuperEmail.Enabled = false;
                }
            }
        }

        /// <summary>
        /// Follows the same pattern as CheckEmailStatus, but uses each party's Mobile field and the
        /// hasSMS flag.
        /// </summary>
        public void CheckSMSStatus()
        {
            if (GlobalVars.gboolSMS)
            {
                if (Customer != null)
                {
                    if (!string.IsNullOrEmpty(Customer.Mobile))
                    {
                        this.btnCustomerSMS.Enabled = true;
                        hasSMS = true;
                        this.btnCustomerSMS.Appearance.BackColor = Color.Green;
                    }
                    else this.btnCustomerSMS.Enabled = false;
                }
                if (Client != null)
                {
                    if (!string.IsNullOrEmpty(Client.Mobile))
                    {
                        this.btnClientSMS.Enabled = true;
                        hasSMS = true;
                        this.btnClientSMS.Appearance.BackColor = Color.Green;
                    }
                    else this.btnClientSMS.Enabled = false;
                }
                if (Tech1 != null)
                {
                    if (!string.IsNullOrEmpty(Tech1.Mobile))
                    {
                        this.btnAllocatedSMS.Enabled = true;
                        hasSMS = true;
                        this.btnAllocatedSMS.Appearance.BackColor = Color.Green;
                    }
                    else this.btnAllocatedSMS.Enabled = false;

                }
                if (Tech2 != null)
                {
                    if (!string.IsNullOrEmpty(Tech2.Mobile))
                    {
                        this.btnTech2SMS.Enabled = true;
                        hasSMS = true;
                        this.btnTech2SMS.Appearance.BackColor = Color.Green;
                    }
                    else this.btnTech2SMS.Enabled = false;
                }
                if (Supervisor != null)
                {
                    if (!string.IsNullOrEmpty(Supervisor.Mobile))
                    {
                        this.btnSuperSMS.Enabled = true;
                        hasSMS = true;
                        this.btnSuperSMS.Appearance.BackColor = Color.Green;
                    }
                    else this.btnSuperSMS.Enabled = false;
                }
            }
            else
            {
                // When SMS is off globally, all five SMS buttons are disabled, and hasSMS is not
                // changed.
                this.btnCustomerSMS.Enabled = false;
                this.btnClientSMS.Enabled = false;
                this.btnAllocatedSMS.Enabled = false;
                this.btnTech2SMS.Enabled = false;
                this.btnSuperSMS.Enabled = false;
            }
        }
        private void btnCommAll_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The "ALL" argument is passed straight to OpenAllNotifications, which decides what to
            // open.
            OpenAllNotifications("ALL");
        }
        #endregion

        #region SMS Things

        private void btnCustomerSMS_Click(object sender, System.EventArgs e)
        {
            string mobileNumber;
            // The null-coalesce lets Trim run on a missing number. The check below tests the
            // untrimmed value, so a whitespace-only number still counts as missing.
            mobileNumber = (Customer.Mobile ?? string.Empty).Trim();

            if (!String.IsNullOrWhiteSpace(Customer.Mobile))
            {
                string txtMsg = GetSMSMsg();
                SendSMS(mobileNumber, txtMsg, Customer.MainName);
            }
            else XtraMessageBox.Show("This customer does not have a valid mobile phone number.", "No Mobile Number");  //missing number
        }

        private void btnRaisedBySMS_Click(object sender, System.EventArgs e)
        {
            // Unlike the customer button, a missing number gives no message here. The click simply
            // does nothing.
            if (!String.IsNullOrWhiteSpace(Raiser.Mobile))
            {
                string mobileNumber;
                mobileNumber = Raiser.Mobile.Trim();

                string txtMsg = GetSMSMsg();
                SendSMS(mobileNumber, txtMsg, Raiser.AKA);
            }
        }

        private void btnRequestedBySMS_Click(object sender, System.EventArgs e)
        {
            if (!String.IsNullOrWhiteSpace(Requester.Mobile))
            {
                string mobileNumber;
                mobileNumber = Requester.Mobile.Trim();

                string txtMsg = GetSMSMsg();
                SendSMS(mobileNumber, txtMsg, Requester.AKA);
            }
        }

        private void btnAllocatedSMS_Click(object sender, System.EventArgs e)
        {
            // Both Tech1 and its mobile must be present, otherwise the click does nothing.
            if (Tech1 != null)
                if (!String.IsNullOrWhiteSpace(Tech1.Mobile))
                {
                    string mobileNumber;
                    mobileNumber = Tech1.Mobile.Trim();

                    string txtMsg = GetSMSMsg();
                    SendSMS(mobileNumber, txtMsg, Tech1.AKA);
                }
        }

        private void btn2ndTechSMS_Click(object sender, System.EventArgs e)
        {
            if (Tech2 != null)
                if (!String.IsNullOrWhiteSpace(Tech2.Mobile))
                {
                    string mobileNumber;
                    mobileNumber = Tech2.Mobile.Trim();

                    string txtMsg = GetSMSMsg();
                    SendSMS(mobileNumber, txtMsg, Tech2.AKA);
                }
        }

        private void btnSuperSMS_Click(object sender, System.EventArgs e)
        {
            if (Supervisor != null)
                if (!String.IsNullOrWhiteSpace(Supervisor.Mobile))
                {
                    string mobileNumber;
                    mobileNumber = Supervisor.Mobile.Trim();

                    string txtMsg = GetSMSMsg();
                    SendSMS(mobileNumber, txtMsg, Supervisor.AKA);
                }
        }

        private void SendSMS(string mobileNumber, string txtMsg, string name)
        {
            // The notification dialog is modal and is disposed by the using block. The activity
            // entry is written after the dialog returns, with no check of how it was closed.
            using (CRUDNotification notification = new CRUDNotification(0, 0, "SMS", txtMsg, name, mobileNumber))
            {
                notification.ShowDialog();
            }
            UpdateActivity(true, "Sent SMS to " + name);
        }

        private string GetSMSMsg()
        {
            string txtMsg = string.Empty;

            // The summary is built from the current control texts, not the saved job. For example,
            // job 1042 for customer Smith gives "Job: 1042", then "Customer: Smith", each followed
            // by a newline, and then the due date, description, upper-cased status and
            // technicians.
            txtMsg = "Job: " + Job.JobNum
                + Environment.NewLine + "Customer: " + xcbCustomer.Text.Trim()
                + Environment.NewLine + "Due: " + dteJobDue.DateTime.ToShortDateString()
                + Environment.NewLine + "Description: " + memoDescription.Text.Trim()
                + Environment.NewLine + "Current Status: " + xcbJobStatus.Text.Trim().ToUpper()
                + "Allocated to: " + xcbAllocated.Text.Trim()
                + Environment.NewLine + "2nd Tech: " + xcb2ndTech.Text.Trim()
                + Environment.NewLine;

            return txtMsg;
        }

        private void btnCustomerSkype_Click(object sender, EventArgs e)
        {
        }

        private void btnTwitter_Click(object sender, EventArgs e)
        {
        }
        #endregion
        #region Email Things

        private void btnEmail_Click(object sender, System.EventArgs e)
        {
            NorlaVio.BusinessEntities.Notification notification = new NorlaVio.BusinessEntities.Notification();
            string txtMsg = string.Empty;
            Attachment attachment = null;

            // A document can be attached only while the documents tab is selected. The prompt
            // defaults to No.
            if (xtraTabJobs.SelectedTabPage.Name == "xTabJobsDocs")
                //if they wish to send a document, ask and fetch
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to attach the highlighted document to this email?", "Attach Document", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // This uses the focused row of the document grid. The document is attached
                    // under its title, and only when it is found and holds a blob.
                    int nDocID = Convert.ToInt32(gvwJobDocs.GetFocusedRowCellValue("ID"));
                    NorlaVio.BusinessEntities.DocManagement doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(nDocID);

                    if (doc != null && doc.DocBlob != null)
                    {
                        // The stored blob bytes are wrapped in a stream so the Attachment can read
                        // them under the document title.
                        MemoryStream memoryStream = new MemoryStream(doc.DocBlob);
                        attachment = new Attachment(memoryStream, doc.DocTitle);
                    }
                    doc = null;
                }

            // CreateMessage fills the notification through ref. Only notification.Message is read
            // afterwards.
            CreateMessage("text@test.com", "text", ref notification, ref txtMsg);

            // Two constructor overloads are used: one with the attachment and one without. The
            // Customer's name and email are used as recipient either way.
            if (attachment != null)
            {
                using (CRUDNotification notice = new CRUDNotification(0, 0, "EMAIL", notification.Message, Customer.MainName, Customer.Email, attachment))
                {
                    notice.ShowDialog();
                }
            }
            else
            {
                using (CRUDNotification notice = new CRUDNotification(0, 0, "EMAIL", notification.Message, Customer.MainName, Customer.Email))
                {
                    notice.ShowDialog();
                }
            }
            // The activity is logged once the dialog closes, whatever the user did in it.
            UpdateActivity(true, "Sent email to " + Customer.MainName);
            notification = null;
            attachment = null;
        }

        private void btnSuperEmail_Click(object sender, System.EventArgs e)
        {
            // The employee ID comes from the combo's EditValue. An empty combo converts to 0
            // before the lookup.
            btnEmployeeEmail(Convert.ToInt32(xcbSupervisor.EditValue));
        }

        private void btnTech2Email_Click(object sender, System.EventArgs e)
        {
            btnEmployeeEmail(Convert.ToInt32(xcb2ndTech.EditValue));
        }

        private void btnAllocatedEmail_Click(object sender, System.EventArgs e)
        {
            btnEmployeeEmail(Convert.ToInt32(xcbAllocated.EditValue));
        }

        private void btnRaisedByEmail_Click(object sender, System.EventArgs e)
        {
            btnEmployeeEmail(Convert.ToInt32(xcbBookedInBy.EditValue));
        }

        private void btnRequestedByEmail_Click(object sender, System.EventArgs e)
        {
            btnEmployeeEmail(Convert.ToInt32(xcbRequestedBy.EditValue));
        }

        /// <summary>
        /// Shared by every employee email button. It looks the employee up by ID, builds the
        /// message with CreateMessage, and opens the email dialog addressed to the employee's AKA
        /// and Email. Being virtual, a derived form can replace this behaviour.
        /// </summary>
        protected virtual void btnEmployeeEmail(int nID)
        {
            NorlaVio.BusinessEntities.Employee person = Employees.FindByID(nID);

            NorlaVio.BusinessEntities.Notification notification = new NorlaVio.BusinessEntities.Notification();
            string txtMsg = string.Empty;
            CreateMessage("text@test.com", "text", ref notification, ref txtMsg);

            // When no employee matches the ID, no dialog is shown and no activity is logged.
            if (person != null)
            {
                using (CRUDNotification notice = new CRUDNotification(0, 0, "EMAIL", notification.Message, person.AKA, person.Email))
                {
                    notice.ShowDialog();
                }
            }
            if (person != null)
                UpdateActivity(true, "Sent email to " + person.AKA);
            person = null;
            notification = null;
        }

        #endregion

        private void btnMap_Click(object sender, EventArgs e)   //used by staff
        {
            List<string> loc = new List<string>();
            string latlong = string.Empty;

            // A latitude that is blank or "0" means no coordinates are stored. The job location
            // memo is preferred over the customer address when converting an address to
            // coordinates.
            if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")
            {
                if (string.IsNullOrWhiteSpace(memoLocation.Text))   //need to convert the address to gps co-ordinates
                    latlong = Map_Prefs.CalcLatLong(memoAddress.Text.Trim());   //there is no job location available, so use the customer address
                else latlong = Map_Prefs.CalcLatLong(memoLocation.Text.Trim());
            }
            else latlong = txtLat.Text.Trim() + "," + txtLong.Text.Trim();      //use the job co-ordinates

            // "0,0" is treated as no usable location, whether it came from the conversion or from
            // the stored fields.
            if (latlong != "0,0")
            {
                loc.Add(latlong);

                Map map = new Map(loc);
                map.Show();

                // This check runs against the text boxes before they are overwritten below, so it
                // is true only when the coordinates were calculated just now.
                if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")   //this is a new job, possibly a quote and we want to remember them
                {
                    // The pair is split at the first comma. For example, "-33.86,151.20" gives
                    // latitude "-33.86" and longitude "151.20".
                    int nPos = latlong.IndexOf(",");
                    txtLat.Text = latlong.Substring(0, nPos);
                    txtLong.Text = latlong.Substring(nPos + 1);

                    // A property cannot be passed by ref, so Customer is copied to a local before
                    // Customers.Save is called.
                    Customer cust = Customer;
                    cust.Latitude = txtLat.Text;
                    cust.Longtitude = txtLong.Text;
                    Customers.Save(ref cust);
                }
            }
            else XtraMessageBox.Show("No valid address or GPS co-ordinates to map", "Small problem");

            loc = null;
        }
        #region JalnoLor Stuff

        private void btnAI_Click(object sender, System.EventArgs e)  //used in support ie staff to handle big forms from web
        {
            PopulateAIForm();
        }
        /// <summary>
        /// Checks that the job is ready and creates the AI client. It then loads the form chosen
        /// for the job type, writes the job, customer, equipment and optional history values into
        /// named elements, shows the form, logs the activity and saves the job.
        /// </summary>
        private void PopulateAIForm()   //used in support ie staff to handle big forms from web
        {
            //needs to run a validate first and save all data else no job number will exist for AI

            if (string.IsNullOrWhiteSpace(xcbAllocated.Text))
            {
                XtraMessageBox.Show("Please allocate the Job to a field technician.", "Small problem");
                xcbAllocated.Focus();
                return;
            }

            // Only the date part is compared. A due time earlier today still passes, but any
            // earlier day stops the method.
            if (dteJobDue.DateTime.Date < DateTime.Today)
            {
                XtraMessageBox.Show("Please set the Job Due date and time before sending this job to the field technician.", "Small problem");
                dteJobDue.Focus();
                return;
            }

            // A customer on credit hold only produces a warning. The form is still filled and
            // opened.
            if (Customer.AccountOnHold)
                XtraMessageBox.Show(string.Format("This customer is on Credit Hold!{0}The account should be brought into line with terms and conditions prior to raising a new job", Environment.NewLine), "WARNING !");

            // The JalnoLor client is only created when its DLL sits in the application startup
            // folder.
            if (File.Exists(Path.Combine(Application.StartupPath, "JalnoLor SDK.dll")))
            {
                // When the DLL is absent, no new instance is created here, and the calls below use
                // the AI field as it already stands.
                AI = new JalnoLor.ClientAssembly();  //start the process
                if (AI == null)
                {
                    XtraMessageBox.Show("JalnoLor does not appear to be installed on this computer", "Small problem");
                    return;
                }
            }

            // A job type's own AIForm1 wins. When it is blank, the system default form name is
            // used. When there is no jobType object, the name is read from the job type combo's
            // AIForm1 column.
            if (jobType != null)
            {
                if (string.IsNullOrWhiteSpace(jobType.AIForm1))
                    aiFormName = Convert.ToString(JalnoLor_Sys.GetField(JalnoLor_SyFields.AIFormName));   //get the required form
                else aiFormName = jobType.AIForm1;
            }
            else aiFormName = Convert.ToString(xcbJobType.GetColumnValue("AIForm1"));

            // The folder setting and the form name are joined by plain concatenation, so the
            // stored folder must end with a path separator for the file to be found.
            if (!File.Exists(JalnoLor_Sys.GetField(JalnoLor_SyFields.AIFormPath).ToString() + aiFormName))
            {
                XtraMessageBox.Show("The JalnoLor form linked to this job type could not be found" + Environment.NewLine + JalnoLor_Sys.GetField(JalnoLor_SyFields.AIFormPath).ToString() + aiFormName, "Small problem");
                return;
            }
            AI.LoadForm((JalnoLor_Sys.GetField(JalnoLor_SyFields.AIFormPath)).ToString() + aiFormName, "");  // folder and then form

            // The job type ID comes from jobType when it is loaded, otherwise from the combo's
            // EditValue.
            if (Convert.ToBoolean(JobTypes.GetField(jobType != null ? jobType.ID : Convert.ToInt32(xcbJobType.EditValue), JobTypeFields.FillAIFormWithInspectionIssues)))
            {
                int nEquipType = Convert.ToInt32(xcbEquipType.EditValue);
                List<PreStartIssue> issues = PreStartIssues.FindBy(PreStartIssueFields.AssetTypeID, "=", nEquipType, PreStartIssueFields.Active, "=", true);

                if (issues.Count > 0)
                {
                    // Boolean issues fill Issue1 upward and non-boolean issues fill Issue25
                    // upward, each in list order. For example, issues A (boolean), B (non-boolean)
                    // and C (boolean) go to Issue1, Issue25 and Issue2.
                    short y = 1;
                    short x = 25;
                    foreach (PreStartIssue issue in issues)
                    {
                        if (issue.NonBoolean)   //this is database driven as a selection from a list of stock items
                        {
                            AI.SetElementValue("Issue" + x, issue.Title);
                            x++;
                        }
                        else
                        {
                            AI.SetElementValue("Issue" + y, issue.Title);   //job issues - boolean
                            y++;
                        }
                    }
                }
                issues = null;
            }

            AI.SetElementValue("JobNum", Job.JobNum);
            AI.SetElementValue("ParentJobNum", xcbParents.Text);
            AI.SetElementValue("QuoteNum", txtQuoteNum.Text);
            AI.SetElementValue("SiteAddress", memoAddress.Text.Trim());
            AI.SetElementValue("SiteContact", txtCustomerContact.Text.Trim());
            // The site contact number falls back from the mobile to the work phone, then to the
            // home phone.
            if (!String.IsNullOrWhiteSpace(Customer.Mobile))
                AI.SetElementValue("SiteContactNum", Customer.Mobile);
            else if (!String.IsNullOrWhiteSpace(Customer.WorkPhone))
                AI.SetElementValue("SiteContactNum", Customer.WorkPhone);
            else AI.SetElementValue("SiteContactNum", Customer.HomePhone);
            AI.SetElementValue("OrderNum", Job.CustJobNum);
            AI.SetElementValue("dteJob", Job.DueDate.ToShortDateString());
            AI.SetElementValue("timeJob", Job.DueDate.ToShortTimeString());
            AI.SetElementValue("dteRequested", dteRequested.DateTime.ToShortDateString());
            AI.SetElementValue("timeRequested", dteRequested.DateTime.ToShortTimeString());           
            AI.SetElementValue("repeatwork", btnRepeat.Text);
            AI.SetElementValue("internaljob", btnInternal.Text);

            // A SiteCondition of 0 or less means none is set, so no lookup is made.
            if (Customer.SiteCondition > 0)
            {
                CustomerSiteCondition site_cond = CustomerSiteConditions.FindByID(Customer.SiteCondition);
                if (site_cond != null)
                {
                    AI.SetElementValue("SiteConditions", site_cond.Description);
                    site_cond = null;
                }
            }

            // Customer was already dereferenced above, so this null check affects only these three
            // elements.
            if (Customer != null)
            {
                AI.SetElementValue("Customer", Customer.MainName);
                AI.SetElementValue("Address1", Customer.Addr1);
                AI.SetElementValue("Address2", Customer.Addr2.Trim() + " " + Customer.Suburb.Trim());
            }
            if (Client != null)
            {
                AI.SetElementValue("Client", Client.MainName);
            }

            AI.SetElementValue("JobType", jobType != null ? jobType.Description : xcbJobType.Text);

            // The Equipment values are sent only when an equipment record is loaded. Its longitude
            // is written under both element spellings.
            if (Equipment != null)
            {
                AI.SetElementValue("equipID", Equipment.ID.ToString());
                AI.SetElementValue("equipTypeID", Equipment.EquipType.ToString());
                AI.SetElementValue("EquipDescrip", Equipment.Brand + " " + Equipment.Model);
                AI.SetElementValue("ModelNum", Equipment.Model);
                AI.SetElementValue("SerialNum", Equipment.SerialNum);
                AI.SetElementValue("Latitude", Equipment.Latitude);
                AI.SetElementValue("Longtitude", Equipment.Longtitude);
                AI.SetElementValue("Longitude", Equipment.Longtitude);
                AI.SetElementValue("txtOnsiteMachineLocation", Equipment.Address + ", " + Equipment.Suburb + ", " + Equipment.State);

                AI.SetElementValue("StartHours", Equipment.CurrentHours.ToString());
                AI.SetElementValue("StartOdo", Equipment.CurrentKilometres.ToString());
            }

            AI.SetElementValue("InvoiceTo", xcbClients.Text);
            AI.SetElementValue("DebtorCode", txtDebtorCode.Text);
            AI.SetElementValue("Tech1", xcbAllocated.Text);   //maybe should use the technicians login name
            AI.SetElementValue("Tech2", xcb2ndTech.Text);
            AI.SetElementValue("JobDetails", memoDescription.Text.Trim());
            AI.SetElementValue("jobID", Job.ID.ToString());
            AI.SetElementValue("customerID", Customer.ID.ToString());
            AI.SetElementValue("equipID", Job.SerialNum.ToString());    //for exporting jobs linked to equipment
            AI.SetElementValue("techID", Tech1.ID.ToString());
            AI.SetElementValue("jobTypeID", Job.JobType.ToString());
            AI.SetElementValue("HQEmail", GlobalVars.aiHQEmail);
            AI.SetElementValue("TechEmail", Tech1.Email);
            AI.SetElementValue("formType", xcbJobType.Text.Trim());
            AI.SetElementValue("formFolder", JalnoLor_Sys.GetField(JalnoLor_SyFields.AIFormPath).ToString());

            // The form name is cut at the first dot. For example, "Inspect.frm" becomes "Inspect"
            // in page element (2, 27).
            int nPos = aiFormName.IndexOf(".");
            AI.SetElementValue("formName", jobType != null ? jobType.Description : xcbJobType.Text);
            AI.PageForm.set_EFromPage(2, 27, aiFormName.Substring(0, nPos));

            if (GlobalVars.gboolDashboard)
                AI.SetElementValue("dashboard", "YES");   //go to dashboard screen

            // History is gathered from jobs with the same serial number. It holds at most three
            // jobs other than the current one, each as a header line followed by its notes.
            if (GlobalVars.gboolAIIncludeJobHistory)
            {
                StringBuilder sb = new StringBuilder();
                short x = 0;
                List<Job> jobHist = Jobs.FindBy(JobFields.SerialNum, Job.SerialNum);
                if (jobHist.Count > 0)
                {
                    foreach (Job j in jobHist)
                    {
                        // The current job is skipped and does not count toward the limit of three.
                        if (j.ID != Job.ID)
                        {
                            string tech = string.Empty;
                            Employee emp = Employees.FindByID(j.AllocatedTo);
                            if (emp != null)
                                tech = ". Technician: " + emp.AKA;
                            sb.AppendLine(string.Format("Job #: {0} on {1}{2}", j.JobNum, j.Repaired, tech));
                            sb.AppendLine(j.JobNotes.Trim());
                            x++;
                            if (x >= 3)
                                break;
                        }
                    }
                }
                // AppendLine puts real line breaks between entries.
                AI.SetElementValue("JobHistory", sb.ToString());   //they want a genuine line feed not a |
                jobHist = null;
            }
            AI.MDIFormVisible = true;    // show the form

            // The activity text is appended before UpdateActivity runs, so the new entry is
            // included in what it records.
            memoActivity.Text += "AI form opened by " + GlobalVars.gstrUser;
            UpdateActivity(true);

            // The job is copied to a local because Jobs.Save takes it by ref and a property cannot
            // be passed that way.
            Job job = Job;
            Jobs.Save(ref job);
            // The van stock file is removed only if it exists, after the job has been saved.
            if (File.Exists(vanFileName))   //if the van stock has been enabled, delete it after creation
                File.Delete(vanFileName);
        }
        #endregion

        #region Misc Events

        private void GetCustomerDetails(int custID)
        {
            // Replaces the form's Customer and, when it is found, fills the contact and address
            // controls. A missing customer leaves the controls unchanged.
            Customer = Customers.FindByID(custID);

            if (Customer != null)
            {
                this.xcbCustomer.EditValue = custID;
                this.txtCustomerContact.Text = Customer.FirstNames;
                if (!string.IsNullOrWhiteSpace(Customer.Addr1))
                {
                    // Address parts are joined only when present. For example, Addr1 "12 High St",
                    // an empty Addr2, Suburb "Ryde" and State "NSW" give "12 High St Ryde, NSW".
                    this.memoAddress.Text = Customer.Addr1.Trim() + " ";
                }
                if (!string.IsNullOrWhiteSpace(Customer.Addr2))
                {
                    this.memoAddress.Text += Customer.Addr2.Trim() + " ";
                }
                if (!string.IsNullOrWhiteSpace(Customer.Suburb))
                {
                    this.memoAddress.Text += Customer.Suburb.Trim() + ", ";
                }
                if (!string.IsNullOrWhiteSpace(Customer.State))
                {
                    this.memoAddress.Text += Customer.State.Trim();
                }

                // The client is loaded from the customer only when none is set yet. This call may
                // close and dispose the form.
                if (Client == null)     //eg. reports to
                    GetClientDetails(Customer.ClientID);
            }
        }

        private void xcbCustomer_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(this.xcbCustomer.Text))
            {
                // CustID is updated before the lookup, and the equipment search below also uses
                // it.
                CustID = Convert.ToInt32(this.xcbCustomer.EditValue);
                GetCustomerDetails(CustID);
                // GetClientDetails may have closed and disposed the form, so no controls are
                // touched after that.
                if (IsDisposed) return;     // closed for a client on credit hold

                if (Equipment == null)
                {
                    // Equipment is loaded only when none is chosen yet. Exactly one match is
                    // preselected. No match falls back to the full equipment list so the combo is
                    // never empty.
                    equips = Equipments.FindBy(EquipmentFields.CustomerID, CustID);
                    if (equips.Count == 1)
                    {
                        Equipment = equips[0];
                    }
                    if (equips.Count <= 0)
                    {
                        equips = Equipments.Find();
                    }

                    bsAssets.DataSource = equips;
                    xcbEquipment.Properties.DataSource = bsAssets;
                }

            }
        }

        private void xcbCustomer_ProcessNewValue(object sender, DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs e)
        {
            // Runs when text is typed into the customer combo that matches no existing entry.
            RepositoryItemLookUpEdit lookUp = ((LookUpEdit)sender).Properties;

            if (e.DisplayValue != null)
            {
                // The combo's null text and an empty entry are ignored. Any other text opens a
                // new-customer dialog prefilled with it.
                if (!(lookUp.NullText.Equals(e.DisplayValue) || string.Empty.Equals(e.DisplayValue)))
                {
                    using (CRUDCustomer customer = new CRUDCustomer(0, e.DisplayValue.ToString()))
                    {
                        customer.ShowDialog();
                    }

                    // Data is reloaded so the new customer can appear in the list, and Handled
                    // marks the typed value as dealt with.
                    RefreshData();
                    e.Handled = true;
                }
            }
        }

        private void GetClientDetails(int clientID)
        {
            // An ID of 0 or less means the customer names no separate client.
            if (clientID > 0)
            {
                Client = NorlaVio.BusinessLogicLayer.Customers.FindByID(clientID);
                if (Client != null)
                {
                    // The credit hold warning is shown only for new jobs. When the override
                    // preference is false, the form is cleared and closed with Cancel.
                    if (Client.AccountOnHold && boolNew)
                    {
                        XtraMessageBox.Show(string.Format("This client is on Credit Hold!{0}The account should be brought into line with terms and conditions prior to raising a new job", Environment.NewLine), "WARNING !");

                        // The form is closed only when the open-credit override preference is
                        // false. Otherwise the warning is shown and loading goes on.
                        if (Convert.ToBoolean(Invoice_Prefs.GetField(Invoice_PrefFields.AllowOpenCreditOverride)) == false)
                        {
                            // The object is cleared first, then the result is set to Cancel and
                            // the form is closed and disposed. The return keeps the lines below
                            // from touching disposed controls.
                            ClearObject();
                            this.DialogResult = DialogResult.Cancel;
                            this.Close();
                            this.Dispose(true);
                            return;
                        }
                    }
                    this.xcbClients.EditValue = clientID;
                    this.txtDebtorCode.Text = Client.AccountCode;
                }
            }
            else
            {
                // The customer is used as the client in the combo and debtor code. The Client
                // field itself stays null here.
                if (Customer != null)
                {
                    this.xcbClients.EditValue = Customer.ID;     //if no other details, default to customer as the client
                    this.txtDebtorCode.Text = Customer.AccountCode;
                }
            }
        }

        private void xcbClients_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(this.xcbClients.Text))
            {
                // ClientID is taken from the combo before the details are loaded, so a credit hold
                // here can also close the form.
                ClientID = Convert.ToInt32(this.xcbClients.EditValue);
                GetClientDetails(ClientID);
            }
        }

        #endregion
    }
}
