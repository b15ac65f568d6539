/*
 * Shows one phone-call record in an editable form, with lookup lists for employees, jobs,
 * projects, customers, call statuses and priorities, and saves it with optional notifications to
 * the employee it is referred to. RefreshData fetches the call and the lists and points the
 * binding sources at them; BindDataToControls copies the record into the editors and
 * GetDataFromControls copies it back. A call with ID 0 is treated as new on load: defaults are
 * filled in and the one-second timer counts up the duration until Hold pauses it or SaveCall stops
 * it. Saving first passes CheckMandatory, then writes and audits the record, runs
 * SendNotifications, and finally disposes and closes the form.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars ;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;

namespace NorlaVio.UserInterface 
{
    public partial class CRUDPhoneCall : BaseCRUD 
    {
        /// <summary>
        /// Filled from the Email column of the referred-to lookup when its popup closes, and passed
        /// on by btnEmail_Click.
        /// </summary>
        private string empEmail;

        /// <summary>
        /// True while the duration timer is paused by the Hold button. It starts false, which
        /// matches the timer running for a new call.
        /// </summary>
        private bool isOnHold;

        private PhoneCall _PhoneCall;

        /// <summary>
        /// The getter creates an empty PhoneCall on first read, so callers never get null. If null
        /// is assigned, the next read replaces it with a fresh instance.
        /// </summary>
        public PhoneCall PhoneCall 
        {
            get 
            {
                if (_PhoneCall == null)
                    _PhoneCall = new PhoneCall();
                return _PhoneCall;
            }
            set { _PhoneCall = value; }
        }

        /// <summary>
        /// Lookup lists filled by RefreshData, which then uses them as the data of the matching
        /// binding sources.
        /// </summary>
        List<Employee> employees;
        List<Job> jobs;
        List<Project> projects;
        List<Customer> customers;
        List<NorlaVio.BusinessEntities.PhoneStatus> callStatus;
        List<PhonePriority> priorities;

        public CRUDPhoneCall() 
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Constructor for Phone Call based on an ID
        /// </summary>
        /// <param name="id">integer ID</param>
        public CRUDPhoneCall(int id)
        {
            InitializeComponent();
            // The id is kept in u, which RefreshData later passes to PhoneCalls.FindByID.
            u = id;
        }

        private void CRUDPhoneCall_Load(object sender, EventArgs e) 
        {
            base.LoadForm();
            // ID 0 marks a new call. It starts the duration timer, stamps the current date and
            // time, sets status and priority to 3 and sets Taken By to the current user. Existing
            // calls are audited instead, and their Hold button is hidden because no timer runs for
            // them.
            if (PhoneCall.ID == 0) 
            {
                Timer.Enabled = true;
                dateCallDate.DateTime = DateTime.Now;
                timeCall.Time = DateTime.Now;
                chkCallIn.Checked = true;
                xcbCallStatus.EditValue = 3;
                xcbCallPriority.EditValue = 3;
                xcbEmployees.EditValue = GlobalVars.gintUserID;
            } 
            else 
            {
                Utils.UpdateAudit("Open CRUD Phone Call: " + PhoneCall.CallParty + " " + PhoneCall.CallDate);
                btnHoldCall.Visible = false;
            }
        }

        public override void RefreshData()
        {
            // Employees are limited to those whose Active field is true. Assigning the lists
            // replaces the type-only data sources set in the designer, so each lookup can turn a
            // stored ID into its display text.
            this.PhoneCall = PhoneCalls.FindByID(u);
            employees = Employees.FindBy(NorlaVio.BusinessEntities.Constants.EmployeeFields.Active, true);
            jobs = Jobs.Find();
            projects = Projects.Find();
            customers = Customers.Find();
            callStatus = NorlaVio.BusinessLogicLayer.PhoneStatus.Find();
            priorities = PhonePriorities.Find();

            bsPhoneCall.DataSource = this.PhoneCall;
            bsEmployees.DataSource = employees;
            bsJobs.DataSource = jobs;
            bsProjects.DataSource = projects;
            bsCustomers.DataSource = customers;
            bsCallStatus.DataSource = callStatus;
            bsPriorities.DataSource = priorities;
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // After AddRecord, a second instance with id 0 is shown modally. The using block
            // disposes it when the dialog closes.
            AddRecord();
            using (CRUDPhoneCall frmCRUDPhoneCall = new CRUDPhoneCall(0))
            {
                frmCRUDPhoneCall.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Phone Call: " + PhoneCall.ID);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // DeleteRecord runs before the confirmation prompt. The record itself is deleted,
            // audited and the form closed only on Yes, and No is the default button.
            DeleteRecord();
            if (MessageBox.Show("Are you sure you want to delete this Phone Call?", "Are you sure",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                PhoneCalls.Delete(this.PhoneCall);
                Utils.UpdateAudit("Delete Phone Call: " + PhoneCall.CallDate + " " + PhoneCall.CallParty);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // When a check fails, the form stays open with focus on the first missing field.
            if (CheckMandatory())
            {
                SaveCall();
            }
        }

        protected override void LockControls(bool boolLock)
        {
            // Each data editor follows the lock flag, and the designer starts them all read-only.
            // timeCall is not in this list.
            dateCallDate.Properties.ReadOnly = boolLock;
            chkCallIn.Properties.ReadOnly = boolLock;
            txtCallParty.Properties.ReadOnly = boolLock;
            txtPhoneNumber.Properties.ReadOnly = boolLock;
            xcbCustomers.Properties.ReadOnly = boolLock;
            xcbEmployees.Properties.ReadOnly = boolLock;
            xcbReferred.Properties.ReadOnly = boolLock;
            spinDuration.Properties.ReadOnly = boolLock;
            xcbCallPriority.Properties.ReadOnly = boolLock;
            txtNotes.Properties.ReadOnly = boolLock;
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbProjects.Properties.ReadOnly = boolLock;
            xcbCallStatus.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // The date and the time editors are both loaded from the same CallDate, and
            // GetDataFromControls joins them again.
            this.dateCallDate.EditValue = this.PhoneCall.CallDate;
            timeCall.Time = this.PhoneCall.CallDate;
            chkCallIn.Checked = this.PhoneCall.CallIn;
            txtCallParty.Text = this.PhoneCall.CallParty;
            txtPhoneNumber.Text = this.PhoneCall.PhoneNumber;
            xcbCustomers.EditValue = this.PhoneCall.CustomerID;
            xcbEmployees.EditValue = this.PhoneCall.TakenBy;
            xcbReferred.EditValue = this.PhoneCall.ReferredTo;
            spinDuration.Value = this.PhoneCall.Duration;
            xcbCallPriority.EditValue = this.PhoneCall.CallPriority;
            txtNotes.Text = this.PhoneCall.CallNotes;
            xcbJobs.EditValue = this.PhoneCall.JobID;
            xcbProjects.EditValue = this.PhoneCall.ProjectID;
            xcbCallStatus.EditValue = this.PhoneCall.CallStatus;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // The short date and the short time strings are joined and parsed back in the current
            // culture. Seconds are lost whenever the culture's short time pattern has none.
            this.PhoneCall.CallDate = Convert.ToDateTime(dateCallDate.DateTime.Date.ToShortDateString() + " " + timeCall.Time.ToShortTimeString());
            this.PhoneCall.CallIn = chkCallIn.Checked;
            this.PhoneCall.CallParty = txtCallParty.Text;
            this.PhoneCall.PhoneNumber = txtPhoneNumber.Text;
            // Convert.ToInt32 turns a null EditValue into 0, so an empty lookup is stored as 0.
            this.PhoneCall.TakenBy = Convert.ToInt32(xcbEmployees.EditValue);
            this.PhoneCall.ReferredTo = Convert.ToInt32(xcbReferred.EditValue);
            this.PhoneCall.CustomerID = Convert.ToInt32(xcbCustomers.EditValue);
            this.PhoneCall.JobID = Convert.ToInt32(xcbJobs.EditValue);
            this.PhoneCall.ProjectID = Convert.ToInt32(xcbProjects.EditValue);
            this.PhoneCall.CallStatus = Convert.ToInt32(xcbCallStatus.EditValue);
            this.PhoneCall.Duration = Convert.ToInt32(spinDuration.Value);
            this.PhoneCall.CallPriority = Convert.ToInt32(xcbCallPriority.EditValue);
            this.PhoneCall.CallNotes = txtNotes.Text;

            this.PhoneCall.CallStatus = Convert.ToInt32(xcbCallStatus.EditValue);

            base.GetDataFromControls();
        }

        private bool CheckMandatory()
        {
            // There are three checks in order: referred-to text, priority above 0 and non-blank
            // notes. The first failure shows a message, focuses that editor and returns false.
            if (String.IsNullOrWhiteSpace(xcbReferred.Text))
            {
                XtraMessageBox.Show("You have not preferred this call to someone. " +
                    "This call cannot be saved without being referred", "Small Problem");
                xcbReferred.Focus();
                return false;
            }

            // A null priority converts to 0 and fails here.
            if (Convert.ToInt32(xcbCallPriority.EditValue) <= 0)
            {
                XtraMessageBox.Show("You have not set a priority for this call. " +
                    "This call cannot be saved without a priority", "Small Problem");
                xcbCallPriority.Focus();
                return false;
            }

            if (String.IsNullOrWhiteSpace(txtNotes.Text))
            {
                XtraMessageBox.Show("You have not provided any information for this call. " +
                    "This call cannot be saved without information", "Small Problem");
                txtNotes.Focus();
                return false;
            }

            return true;
        }

        public void SaveCall() 
        {
            // The timer is stopped first so the duration cannot change between reading the editors
            // and saving. A property cannot be passed by ref, so the record goes through the local
            // pc.
            Timer.Enabled = false;
            GetDataFromControls();
            PhoneCall pc = this.PhoneCall;
            PhoneCalls.Save(ref pc);
            Utils.UpdateAudit("Save Phone Call: " + PhoneCall.CallDate + " " + PhoneCall.CallParty);
            
            //Send Notifications
            SendNotifications();

            // These flags and visibility changes are set just before the form is disposed and
            // closed.
            boolNew = false;
            lblJob.Visible = true;
            xcbJobs.Visible = true;

            this.Dispose(true);
            this.Close();
        }

        private void btnConvertToJob_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This runs only for a saved call (ID above 0). The JobForm preference chooses which
            // job form to build, each given this form and 0. Any other value leaves the plain
            // BaseJob created above, and that instance is shown.
            if (PhoneCall.ID > 0)
            {
                BaseJob frmBaseJob = new BaseJob();

                switch (Convert.ToInt32(Job_Prefs.GetField(BusinessEntities.Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)BusinessEntities.Constants.JobForms.Job1:
                        frmBaseJob = new CRUD1Job(this, 0);
                        break;
                    case (Int32)BusinessEntities.Constants.JobForms.Job2:
                        frmBaseJob = new CRUD2Job(this, 0);
                        break;
                    case (Int32)BusinessEntities.Constants.JobForms.Job3:
                        frmBaseJob = new CRUD3Job(this, 0);
                        break;
                    case (Int32)BusinessEntities.Constants.JobForms.Job4:
                        frmBaseJob = new CRUD4Job(this, 0);
                        break;
                    case (Int32)BusinessEntities.Constants.JobForms.Job5:
                        frmBaseJob = new CRUD5Job(this, 0);
                        break;
                    default:
                        break;
                }
                frmBaseJob.Show();
            }
        }

        private void Timer_Tick(object sender, EventArgs e)
        {
            // Each tick adds 1, and the designer interval is 1000 ms, so the duration counts
            // seconds while the timer runs.
            spinDuration.Value++;
        }

        private void xcbReferred_Closed(object sender, ClosedEventArgs e)
        {
            // The Email button is shown only when the chosen employee has a non-empty Email.
            // Nothing here hides it again.
            if (!String.IsNullOrEmpty(xcbReferred.Text))
            {
                empEmail = Convert.ToString(xcbReferred.GetColumnValue("Email"));
                if (!String.IsNullOrEmpty(empEmail))
                    btnEmail.Visible = true;
            }
        }

        private void btnEmail_Click(object sender, EventArgs e)
        {
            // Opens the notification dialog filled in with the notes, the referred-to name and the
            // email read at popup close.
            using (CRUDNotification frm = new CRUDNotification(0, 0, "Email", txtNotes.Text, xcbReferred.Text, empEmail))
            {
                frm.ShowDialog();
            }
        }

        private void xcbCustomers_Closed(object sender, ClosedEventArgs e)
        {
            //If Party already has details, then don't bother to DontUpdate results
            if (!String.IsNullOrWhiteSpace(xcbCustomers.Text) && String.IsNullOrWhiteSpace(txtCallParty.Text))
            {
                // The phone number is overwritten with the customer's WorkPhone together with the
                // party name.
                txtCallParty.Text = xcbCustomers.Text;
                txtPhoneNumber.Text = Convert.ToString(xcbCustomers.GetColumnValue("WorkPhone"));
            }
        }

        private void SendNotifications()
        { 
            Notification notification = new Notification();
            // The reference joins the current year, month, day, minute and second with no
            // separators or zero padding.
            string notificationRef = string.Format("{0}{1}{2}{3}{4}", DateTime.Now.Year, DateTime.Now.Month,
                DateTime.Now.Day, DateTime.Now.Minute, DateTime.Now.Second);

            //First check if Phone Notifications are On
            if (Convert.ToBoolean(Phone_Prefs.GetField(BusinessEntities.Constants.Phone_PrefFields.EmailToReferred)))
            {
                //Get Employee Details
                NorlaVio.BusinessEntities.Employee referredEmployee = 
                    Employees.FindByID(Convert.ToInt32(xcbReferred.EditValue));

                //If call priority is an Emergency, then send SMSs
                if ((decimal)Convert.ToInt32(xcbCallPriority.EditValue) <= 2.0m)
                {
                    // This runs only for priority IDs of 2 or below, so 1 or 2 qualifies and the
                    // default 3 does not. It also needs a non-blank SMSURL preference. The whole
                    // block depends on the EmailToReferred preference.
                    if (!String.IsNullOrWhiteSpace(Convert.ToString(Comms_Prefs.GetField(BusinessEntities.Constants.Comms_PrefFields.SMSURL))))
                    {
                        //Send SMS to staff member referred to
                        notification.NotificationType = "SMS";
                        notification.NotificationReference = notificationRef;
                        notification.Message = "From: " + xcbEmployees.Text +
                            ". Please call " + txtCallParty.Text.Trim() +
                            " URGENTLY on " + txtPhoneNumber.Text + ". " +
                            txtNotes.Text.Trim();
                        // The Mobile value of the selected referred-to row is used as both the
                        // address and the recipient.
                        notification.NotificationAddress = Convert.ToString(xcbReferred.GetColumnValue("Mobile"));
                        notification.NotificationDateTime = DateTime.Now;
                        notification.NotificationTo = Convert.ToString(xcbReferred.GetColumnValue("Mobile"));

                        // The gateway call uses the global SMS settings. The result is written to
                        // the audit, and the notification is saved whether or not it was sent.
                        bool boolHasXmitted = Notifications.SendSMSViaGateway(GlobalVars.gstrSMSURL, GlobalVars.gstrSMSUser,
                            GlobalVars.gstrSMSPassword, GlobalVars.gstrSMSOriginator,
                            GlobalVars.gstrTradingAs, notification);
                        if (boolHasXmitted)
                            Utils.UpdateAudit("SMS Notification sent to " + xcbReferred.Text);
                        else
                            Utils.UpdateAudit("SMS Notification to " + xcbReferred.Text + " failed");

                        Notification n = notification;
                        Notifications.Save(ref n);
                    }
                    else
                    {
                        // With no SMS URL configured, the user is warned and no SMS is attempted.
                        XtraMessageBox.Show("SMS functionality is not enabled so automated SMS messages " +
                            "will NOT be sent.", " Notice");
                    }

                }

                //Send Email to staff member referred to
                if (!String.IsNullOrWhiteSpace(referredEmployee.Email))
                {
                    // The email dialog uses the employee record fetched by ID, not the lookup row,
                    // and opens whatever the priority whenever that record has an email.
                    using (CRUDNotification frm = new CRUDNotification(0, 0, "EMAIL",
                        " CALL from " + txtCallParty.Text  + System.Environment.NewLine +
                        "Re: " +  txtNotes.Text, referredEmployee.AKA, referredEmployee.Email))
                    {
                        frm.ShowDialog() ;
                    }
                }

                referredEmployee = null;
            }
        }

        private void btnHoldCall_Click(object sender, EventArgs e)
        {
            // Toggles hold. Pausing stops the timer and shows a red "On Hold" button. Resuming
            // restarts the timer and restores the green colours set in the designer.
            if (isOnHold)
            {
                isOnHold = false;
                btnHoldCall.Appearance.BackColor = Color.PaleGreen;
                btnHoldCall.Appearance.BackColor2 = Color.MediumSeaGreen;
                Timer.Enabled = true;
                btnHoldCall.Text = "Hold";
            }
            else
            {
                isOnHold = true;
                btnHoldCall.Appearance.BackColor = Color.PeachPuff;
                btnHoldCall.Appearance.BackColor2 = Color.Red;
                Timer.Enabled = false;
                btnHoldCall.Text = "On Hold";
            }
        }

    }
}
